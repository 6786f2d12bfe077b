''' <summary>
''' The plain empty form that getadminname shows when the signed-in user is not the one the copy
''' was registered to.
''' </summary>
Public Class blank
    Inherits System.Windows.Forms.Form
End Class
