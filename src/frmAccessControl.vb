''' <summary>
''' Form class whose declaration adds no members or event handlers.
''' </summary>
Public Class frmAccessControl

End Class
