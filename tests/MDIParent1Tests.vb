<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Clicks MDIParent1's own menu items as a user does. The site tests run under stubs/run, with
' the browser engine and sites stand-ins in place.
Public Class MDIParent1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own
    ''' MDIParent1, while Forms holds the shared My.Forms default instances of the child windows.
    ''' </summary>
    Private ReadOnly Main As New MDIParent1
    Private ReadOnly Forms As Global.VidVac_V2.My.MyProject.MyForms = Global.VidVac_V2.My.MyProject.Forms

    Public Sub New()
        Main.Show()
    End Sub

    ''' <summary>
    ''' Runs after each test, so that test's parent window is closed before the next test builds its
    ''' own.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Main.Close()
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Main.AboutToolStripMenuItem.PerformClick()
        Assert.Same(Main, Forms.frmAbout.MdiParent)
        Assert.True(Forms.frmAbout.Visible)
        ' Matches frmAbout's Load format: product name, CRLF, then "Version " and the version,
        ' here 1.0.0.0.
        Assert.Equal("VidVacV2" & vbCrLf & "Version 1.0.0.0", Forms.frmAbout.Label1.Text)
    End Sub

    <Fact>
    Public Sub GoogleVideoActivatesSite()
        Main.GoogleVideoToolStripMenuItem.Enabled = True
        Main.ActivateSiteToolStripMenuItem.PerformClick()
        Assert.Same(Main, Forms.frmGoogle.MdiParent)
        ' OriginalString keeps the address exactly as it was set, so the trailing slash must
        ' match.
        Assert.Equal("http://video.google.com/", Forms.frmGoogle.WebBrowser1.Url.OriginalString)
    End Sub

    <Fact>
    Public Sub YouTubeGetsVideo()
        Main.YouTubeToolStripMenuItem.Enabled = True
        GetsVideo(Main.ActivateSiteToolStripMenuItem1, Main.GetVideoToolStripMenuItem1, Function() Forms.frmYouTube.WebBrowser1, "http://www.youtube.com/",
                  "http://www.youtube.com/watch?v=Xy_12-ab", "http://youtube.com/get_video.php?video_id=Xy_12-ab", "Xy_12-ab.flv")
    End Sub

    <Fact>
    Public Sub IFilmGetsVideo()
        GetsVideo(Main.ActivateSiteToolStripMenuItem2, Main.GetVideoToolStripMenuItem2, Function() Forms.frmiFilm.WebBrowser1, "http://www.ifilm.com/",
                  "http://www.ifilm.com/video/2719043", "http://download.ifilm.com/flv/2719043_300.flv", "2719043_300.flv")
    End Sub

    <Fact>
    Public Sub BreakGetsVideo()
        GetsVideo(Main.ActivateSiteToolStripMenuItem3, Main.GetVideoToolStripMenuItem3, Function() Forms.frmBreak.WebBrowser1, "http://www.break.com/",
                  "http://www.break.com/index/surfing-dog.html", "http://media1.break.com/dnet/media/s/surfing-dog.flv", "surfing-dog.flv")
    End Sub

    <Fact>
    Public Sub XTubeGetsVideo()
        Main.XTubeToolStripMenuItem.Enabled = True
        ' The expected address is built from a=ab12 and b=cd34 as /videos/ab12/cd34.flv, double
        ' slash included, and the file is saved as cd34.flv.
        GetsVideo(Main.ActivateSiteToolStripMenuItem4, Main.GetVideoToolStripMenuItem4, Function() Forms.frmXtube.WebBrowser1, "http://www.xtube.com/",
                  "http://www.xtube.com/watch.php?v=k3&a=ab12&b=cd34&s=9", "http://www.xtube.com//videos/ab12/cd34.flv", "cd34.flv")
    End Sub

    <Fact>
    Public Sub GetVideoSaysSoOnAPageWithoutVideo()
        Main.YouTubeToolStripMenuItem.Enabled = True
        Main.XTubeToolStripMenuItem.Enabled = True
        SaysNoVideo(Main.ActivateSiteToolStripMenuItem1, Main.GetVideoToolStripMenuItem1, Function() Forms.frmYouTube)
        SaysNoVideo(Main.ActivateSiteToolStripMenuItem3, Main.GetVideoToolStripMenuItem3, Function() Forms.frmBreak)
        SaysNoVideo(Main.ActivateSiteToolStripMenuItem4, Main.GetVideoToolStripMenuItem4, Function() Forms.frmXtube)
    End Sub

    ' On the home page Get Video finds no video: a message box says so (closed here as a user
    ' would) and the window stays.
    Private Sub SaysNoVideo(ByVal activate As ToolStripMenuItem, ByVal getVideo As ToolStripMenuItem, ByVal window As Func(Of Form))
        activate.PerformClick()
        Dim box As Form = Nothing
        ' The message box blocks PerformClick, but its modal loop keeps pumping messages, so this
        ' timer's Tick still fires. It records and closes the first modal form it finds.
        Using closer As New Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        Dim shown As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                                        If shown IsNot Nothing Then
                                            box = shown
                                            shown.Close()
                                        End If
                                    End Sub
            closer.Start()
            getVideo.PerformClick()
        End Using
        ' A non-null box proves a modal window appeared. Unlike in GetsVideo, the site window must
        ' still be shown.
        Assert.NotNull(box)
        Assert.True(window().Visible)
    End Sub

    ' Activate Site opens the site's window on its home page. Browsed to a video page, Get Video
    ' closes it and sends the browser of the form's default instance to the video, which comes down.
    Private Sub GetsVideo(ByVal activate As ToolStripMenuItem, ByVal getVideo As ToolStripMenuItem, ByVal browser As Func(Of WebBrowser),
                          ByVal home As String, ByVal page As String, ByVal video As String, ByVal file As String)
        ' File.Delete does not throw when the file is absent. Deleting first makes the final read
        ' prove that this run wrote the file into the current folder.
        IO.File.Delete(file)
        activate.PerformClick()
        ' The window is captured before Get Video, because afterwards browser() reads the form
        ' through My.Forms, which builds a new default instance once the old one is disposed.
        Dim window As Form = browser().Parent
        Assert.Same(Main, window.MdiParent)
        Assert.Equal(home, browser().Url.OriginalString)
        browser().Url = New Uri(page)
        getVideo.PerformClick()
        Assert.True(window.IsDisposed)
        Assert.Equal(video, browser().Url.OriginalString)
        Assert.Equal("FLV " & video, IO.File.ReadAllText(file))
    End Sub

End Class
