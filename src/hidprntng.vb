''' <summary>
''' Prints the text area of the window whose Print was used, which shows this form as its owner:
''' that window's ReadDocument fills its print strings, its PrintDialog1 asks about its
''' PrintDocument1, and OK prints. Cancel prints nothing. Either way this form then closes.
''' </summary>
Public Class hidprntng
    Inherits System.Windows.Forms.Form

    Private Sub hidprntng_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim dialog As PrintDialog
        If TypeOf Owner Is xtractit Then
            Dim importer As xtractit = Owner
            importer.ReadDocument()
            dialog = importer.PrintDialog1
            dialog.Document = importer.PrintDocument1
        Else
            Dim desktop As Form1 = Owner
            desktop.ReadDocument()
            dialog = desktop.PrintDialog1
            dialog.Document = desktop.PrintDocument1
        End If
        If dialog.ShowDialog() = DialogResult.OK Then
            ' Under Mono a print preview leaves its own controller on the document.
            dialog.Document.PrintController = New Drawing.Printing.StandardPrintController
            dialog.Document.Print()
        End If
        Me.Close()
    End Sub
End Class
