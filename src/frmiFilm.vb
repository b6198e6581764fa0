''' <summary>
''' Site window whose WebBrowser1 is driven by the iFilm Activate Site and Get Video items.
''' </summary>
Public Class frmiFilm

End Class
