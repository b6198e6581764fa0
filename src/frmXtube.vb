''' <summary>
''' Site window whose WebBrowser1 is driven by the XTube Activate Site and Get Video items.
''' </summary>
Public Class frmXtube

End Class
