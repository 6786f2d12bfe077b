' Declares the form's controls and dialogs as WithEvents fields, two private string fields, and an
' external binding to the winmm mciSendString function. It then overrides Dispose so the component
' container is released before the base form. Option Explicit On requires every variable in the
' class to be declared before use.
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.DateAndTime

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets procedures in this class handle these objects' events through Handles
    ''' clauses. Assigning a new object to one of these fields moves those handlers to the new
    ''' object.
    ''' </summary>
    Friend WithEvents SavVoicMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoStartMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can update these
    ''' controls without marshaling.
    ''' </summary>
    Friend WithEvents remindTimer As System.Windows.Forms.Timer
    Friend WithEvents rmndtxt As System.Windows.Forms.TextBox
    Friend WithEvents chkappntmntsListBox As System.Windows.Forms.ListBox
    Friend WithEvents RecipientTextBox As System.Windows.Forms.TextBox
    Friend WithEvents sndrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents srvrhstTextBox As System.Windows.Forms.TextBox
    Friend WithEvents psswrdTextBox As System.Windows.Forms.TextBox
    Friend WithEvents usrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RcrdCombo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents rnngapsListBox As System.Windows.Forms.ListBox
    Friend WithEvents prntMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page, and PrintDialog or a preview uses it once
    ''' assigned to their Document property.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents prntmowseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrntPrevwMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrntPrevwMowsemenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WbpgImprtMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sclctallMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents spdButton As System.Windows.Forms.Button
    Friend WithEvents EbookMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EbookReaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pawsebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hiddnvoiceboxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HlpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fcebookMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DsktopMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TxtAreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog

#Region " Form Variables Area "

    Private documentContents As String
    Private stringToPrint As String
    'Declare MCI calls that records wav files
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the components throws, so the
        ' base form's resources are still released.
        Try
            ' disposing is False on the finalizer path, where other managed objects must not be
            ' touched. components stays Nothing when no container-owned component was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last, so the form is torn down only after the components it owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
