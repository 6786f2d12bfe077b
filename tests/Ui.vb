Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Clip Reader once for all tests the way the program starts (My.MyApplication on a UI thread
''' of its own), goes past the unregistered copy's question at its start, and runs each test's steps
''' on that thread. While steps run or a test waits, it answers the dialogs that open, in the order
''' of the replies given: a message box with the button named, a file dialog with the path given, a
''' print or color dialog with the button named. With no reply left, a message box gets No or its
''' first button, a print preview is closed and other dialogs are cancelled.
''' </summary>
Public Module Ui
    ''' <summary>Every message box shown, as "caption: text".</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>When the unregistered copy's question was shown, and when the program started.</summary>
    Public Started, Asked As DateTime
    Private main As Clip_Reader.Form1
    Private ReadOnly answered As New HashSet(Of Form)

    Public ReadOnly Property Form1 As Clip_Reader.Form1
        Get
            SyncLock answered
                If main Is Nothing Then Start()
            End SyncLock
            Return main
        End Get
    End Property

    Private Sub Start()
        Started = DateTime.Now
        Dim uiThread As New Thread(Sub() Clip_Reader.My.MyApplication.Main(New String() {}))
        uiThread.IsBackground = True
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        Dim deadline As DateTime = DateTime.Now.AddSeconds(60)
        Do While main Is Nothing OrElse Not main.IsHandleCreated
            If DateTime.Now > deadline Then Throw New TimeoutException("Clip Reader's window did not open")
            Thread.Sleep(100)
            Try
                main = Application.OpenForms.OfType(Of Clip_Reader.Form1)().FirstOrDefault()
            Catch ex As InvalidOperationException
            End Try
        Loop
        Pump(Function() HasMessage("Continue Unregistered?"), New Queue(Of String)({"Yes"}), 30)
        Asked = DateTime.Now
        Pump(Function() HasMessage("terminate in 10 minutes"), New Queue(Of String), 10)
    End Sub

    ''' <summary>Runs the steps on the UI thread and returns the messages shown meanwhile.</summary>
    Public Function Act(steps As Action, ParamArray replies() As String) As List(Of String)
        Dim first As Integer = MessageCount()
        Dim running As IAsyncResult = Form1.BeginInvoke(steps)
        Pump(Function() running.IsCompleted, New Queue(Of String)(replies), 120)
        Form1.EndInvoke(running)
        SyncLock Messages
            Return Messages.Skip(first).ToList()
        End SyncLock
    End Function

    Public Function [Get](Of T)(read As Func(Of T)) As T
        Return CType(Form1.Invoke(read), T)
    End Function

    ''' <summary>Waits, answering dialogs, until the condition (read on the UI thread) holds.</summary>
    Public Function WaitFor(condition As Func(Of Boolean), seconds As Integer, ParamArray replies() As String) As List(Of String)
        Dim first As Integer = MessageCount()
        Pump(Function() [Get](condition), New Queue(Of String)(replies), seconds)
        SyncLock Messages
            Return Messages.Skip(first).ToList()
        End SyncLock
    End Function

    ''' <summary>The form of the given type that is open, or Nothing.</summary>
    Public Function Open(Of T As Form)() As T
        Return [Get](Function() Application.OpenForms.OfType(Of T)().FirstOrDefault())
    End Function

    Public Function HasMessage(text As String) As Boolean
        SyncLock Messages
            Return Messages.Any(Function(m) m.Contains(text))
        End SyncLock
    End Function

    Private Function MessageCount() As Integer
        SyncLock Messages
            Return Messages.Count
        End SyncLock
    End Function

    Private Sub Pump(done As Func(Of Boolean), replies As Queue(Of String), seconds As Integer)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            Dim dialogs() As Form = CType(main.Invoke(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso IsDialog(f)).ToArray()), Form())
            answered.IntersectWith(dialogs)
            For Each dialog As Form In dialogs
                If answered.Add(dialog) Then
                    Dim reply As String = If(replies.Count > 0, replies.Dequeue(), Nothing)
                    main.Invoke(Sub() Answer(dialog, reply))
                End If
            Next
            If done() Then
                ' An answered dialog may still be closing. Once hidden it is forgotten, so that a
                ' dialog shown again (a color or file dialog is the same form each time) is answered.
                Dim closing As DateTime = DateTime.Now.AddSeconds(5)
                Do While DateTime.Now < closing AndAlso CBool(main.Invoke(Function() answered.Any(Function(d) d.Visible)))
                    Thread.Sleep(50)
                Loop
                main.Invoke(Sub() answered.RemoveWhere(Function(d) Not d.Visible))
                Return
            End If
            If DateTime.Now > deadline Then Throw New TimeoutException("Gave up waiting; messages: " & String.Join(" | ", Messages))
            Thread.Sleep(50)
        Loop
    End Sub

    Private Function IsDialog(f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm" OrElse f.GetType().Name = "DialogForm" OrElse TypeOf f Is PrintPreviewDialog
    End Function

    Private Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Private Iterator Function Buttons(parent As Control) As IEnumerable(Of Button)
        For Each child As Control In parent.Controls
            If TypeOf child Is Button Then Yield CType(child, Button)
            For Each inner As Button In Buttons(child)
                Yield inner
            Next
        Next
    End Function

    Private Sub Press(dialog As Form, ParamArray names() As String)
        For Each name As String In names
            Dim button As Button = Buttons(dialog).FirstOrDefault(Function(b) b.Text.Replace("&", "") = name)
            If button IsNot Nothing Then
                button.PerformClick()
                Return
            End If
        Next
        dialog.Close()
    End Sub

    Private Sub Answer(dialog As Form, reply As String)
        If TypeOf dialog Is PrintPreviewDialog Then
            ' Painting makes the preview print its pages.
            CType(dialog, PrintPreviewDialog).PrintPreviewControl.Refresh()
            SyncLock Messages
                Messages.Add("Print preview: " & dialog.Text)
            End SyncLock
            dialog.Close()
        ElseIf dialog.GetType().Name = "MessageBoxForm" Then
            SyncLock Messages
                Messages.Add(dialog.Text & ": " & CStr(Field(dialog, "msgbox_text")))
            End SyncLock
            Press(dialog, If(reply, "No"), "OK", "Cancel")
        ElseIf TypeOf Field(dialog, "owner") Is FileDialog AndAlso reply IsNot Nothing AndAlso reply <> "Cancel" Then
            CType(Field(Field(dialog, "owner"), "fileNameComboBox"), ComboBox).Text = reply
            Press(dialog, "Save", "Open")
        Else
            Press(dialog, If(reply, "Cancel"))
        End If
    End Sub
End Module
