''' <summary>
''' Closes the help window when its close button is clicked.
''' </summary>
Public Class Help1
    Private Sub clsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clsButton.Click
        Me.Close()
    End Sub
End Class
