''' <summary>
''' Site window whose WebBrowser1 is driven by the Break Activate Site and Get Video items.
''' </summary>
Public Class frmBreak

End Class
