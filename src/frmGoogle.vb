''' <summary>
''' Site window whose WebBrowser1 Activate Site opens at the video.google.com home page.
''' </summary>
Public Class frmGoogle

End Class
