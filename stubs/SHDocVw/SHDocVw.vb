' Stand-in for Internet Explorer's COM libraries SHDocVw and mshtml, which are not on this machine.
' Internet Explorer is a host program and is not rebuilt: an InternetExplorer made here is a window
' with no page engine that only keeps the address it was sent to, and ShellWindows lists those open
' in this process. Clip Reader itself opens none.
Namespace SHDocVw
    Public Class ShellWindows
        Implements IEnumerable

        Friend Shared ReadOnly Windows As New List(Of InternetExplorer)

        ' A copy, so a window can be quit while the list is walked.
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Windows.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class InternetExplorer
        Public ReadOnly FullName As String = "C:\Program Files\Internet Explorer\iexplore.exe"
        Public LocationURL As String = ""
        Public LocationName As String = ""
        Public ReadOnly Document As New mshtml.IHTMLDocument2

        Public Sub New()
            ShellWindows.Windows.Add(Me)
        End Sub

        Public ReadOnly Property Application As InternetExplorer
            Get
                Return Me
            End Get
        End Property

        Public Sub Navigate(URL As String)
            LocationURL = URL
            LocationName = URL
            Document.url = URL
        End Sub

        Public Sub Quit()
            ShellWindows.Windows.Remove(Me)
        End Sub
    End Class
End Namespace

Namespace mshtml
    Public Class IHTMLDocument2
        Public url As String = ""
    End Class
End Namespace
