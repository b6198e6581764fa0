''' <summary>
''' Site window whose WebBrowser1 is driven by the YouTube Activate Site and Get Video items.
''' </summary>
Public Class frmYouTube

End Class
