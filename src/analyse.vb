''' <summary>
''' Declares no members of its own beyond what UserControl gives it.
''' </summary>
Public Class analyse
    Inherits System.Windows.Forms.UserControl
End Class
