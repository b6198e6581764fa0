''' <summary>
''' Main MDI window whose menu handlers open site-specific browser forms as children and, for each
''' site, work out a direct video file address from the loaded page's HTML or address bar. Each site
''' has an activate handler that parents its shared default form instance to this window and shows
''' it, and a get-video handler that reads that same instance's WebBrowser1. The get-video handlers
''' therefore expect the site to have been activated and a page loaded first; otherwise they show a
''' message and stop, or find nothing. Once an address is built, the handler closes the site form
''' and sets the address as that browser's Url. The child counter is the only state this class keeps
''' itself.
''' </summary>
Public Class MDIParent1
    ''' <summary>
    ''' Counts the generic windows ShowNewForm has created, for their captions; nothing resets it,
    ''' not even closing all children.
    ''' </summary>
    Private m_ChildFormNumber As Integer = 0

    Private Sub ShowNewForm(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Create a new instance of the form and make it the MDI child.
        Dim ChildForm As New System.Windows.Forms.Form
        ChildForm.MdiParent = Me

        ' Set the Text property of the child form.
        m_ChildFormNumber += 1
        ' Captions run "Window 1", "Window 2", and so on, continuing after earlier windows are
        ' closed.
        ChildForm.Text = "Window " & m_ChildFormNumber

        ChildForm.Show()
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ' Closing a child removes it from MdiChildren, but the loop walks the array that
            ' MdiChildren returned before the loop began.
            ChildForm.Close()
        Next

    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ' #####################################################################################################################
    '                                                           Mdi SUB ROUTINES 
    ' #####################################################################################################################

    ' ***********************************************************************************************************************
    ' *************************************************  EXIT PROGRAM *******************************************************
    ' ***********************************************************************************************************************

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  GOOGLE BUTTONs *****************************************************
    ' ***********************************************************************************************************************

    ' Show the Google Window

    Private Sub ActivateSiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSiteToolStripMenuItem.Click
        ' The default instance is reused, so activating again re-shows the same window instead of
        ' creating a second one.
        frmGoogle.MdiParent = Me
        frmGoogle.Show()
    End Sub

    ' Call the Client Side script in the control
    Private Sub GetVideoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVideoToolStripMenuItem.Click
        ' The javascript: address runs in the loaded page. If an element with id macdownloadlink
        ' exists, the page navigates to that element's string value, which for an anchor is its
        ' href; otherwise the page itself shows the alert.
        frmGoogle.WebBrowser1.Navigate(New Uri("javascript:if(document.getElementById('macdownloadlink')!=null){window.location.href=document.getElementById('macdownloadlink')}else{alert('Load URL before clicking download button')};"))
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  YOUTUBEs  **********************************************************
    ' ***********************************************************************************************************************

    ' ***********************************************************************************************************************
    Private Sub ActivateSiteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSiteToolStripMenuItem1.Click
        frmYouTube.MdiParent = Me
        frmYouTube.Show()
    End Sub

    ' ***********************************************************************************************************************
    Private Sub GetVideoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVideoToolStripMenuItem1.Click
        Dim FullText, EndMark, StartMark As String
        Dim PosSt, PosEnd As Long
        Dim VidID As String

        ' PULL DOWN THE HTML FROM THE OPEN WINDOW
        FullText = frmYouTube.WebBrowser1.DocumentText

        ' START THE SEARCH MARKERS
        StartMark = "player2.swf?video_id"
        ' A page without the marker holds no video, and Mid$ takes no zero start: say so and stop.
        PosSt = InStr(FullText, StartMark, CompareMethod.Text)
        If PosSt = 0 Then
            MsgBox("Load URL before clicking download button")
            Exit Sub
        End If
        ' Works on the rest of the page from the marker onward, so the comma found next is the
        ' first one after the video id.
        FullText = Mid$(frmYouTube.WebBrowser1.DocumentText, PosSt)
        EndMark = ","
        PosEnd = InStr(FullText, EndMark, CompareMethod.Text)
        ' InStr on the tail is relative to PosSt, so this gives one past the comma's absolute
        ' position. With PosSt = 100 and the comma 40th in the tail, the comma sits at 139 and
        ' PosEnd is 140.
        PosEnd = PosEnd + PosSt
        FullText = frmYouTube.WebBrowser1.DocumentText
        ' Skips the 20-character marker and the "=" after it. Continuing the example, the id
        ' starts at 121 and runs for 140 - 122 = 18 characters, ending at 138 just before the
        ' comma.
        VidID = Mid$(FullText, PosSt + 21, PosEnd - (PosSt + 22))
        frmYouTube.Close()
        frmYouTube.WebBrowser1.Url = New Uri("http://youtube.com/get_video.php?video_id=" & VidID)
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  iFILM  *************************************************************
    ' ***********************************************************************************************************************

    Private Sub ActivateSiteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSiteToolStripMenuItem2.Click
        frmiFilm.MdiParent = Me
        frmiFilm.Show()
    End Sub

    Private Sub GetVideoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVideoToolStripMenuItem2.Click
        Dim FullText, VidID As String

        FullText = frmiFilm.WebBrowser1.Url.OriginalString
        ' Mid$ returns an empty or shorter string, not an error, when the address is shorter than
        ' 28 or 34 characters.
        VidID = Mid$(FullText, 28, 7)
        ' 28 is the Start Marker (Starts at 27 with the vXXXXXX) ID and 7 is the Length of the ID

        frmiFilm.Close()

        frmiFilm.WebBrowser1.Url = New Uri("http://download.ifilm.com/flv/" & VidID & "_300.flv")
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  BREAK.COM *********************************************************
    ' ***********************************************************************************************************************


    ' ***********************************************************************************************************************
    Private Sub ActivateSiteToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSiteToolStripMenuItem3.Click
        frmBreak.MdiParent = Me
        frmBreak.Show()
    End Sub

    ' ***********************************************************************************************************************
    Private Sub GetVideoToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVideoToolStripMenuItem3.Click
        Dim FullText, FileName As String
        Dim FullPath As String
        Dim PosStart, PosEnd As Long
        Dim StartMark, BaseUrl As String


        FullText = frmBreak.WebBrowser1.DocumentText
        StartMark = "sGlobalFileName"
        PosStart = InStr(FullText, StartMark, CompareMethod.Text)
        PosEnd = InStr(FullText, "sGlobalContentID", CompareMethod.Text)

        ' Skips the 15-character marker plus two more characters, and stops two characters before
        ' the next marker. With PosStart = 500 and PosEnd = 540, the name runs from 517 for 21
        ' characters. A page without both markers, in that order, would give Mid$ a negative
        ' length: it holds no video, so say so and stop.
        If PosStart = 0 Or PosEnd < PosStart + 19 Then
            MsgBox("Load URL before clicking download button")
            Exit Sub
        End If
        ' The two characters skipped after each marker and the two dropped before the next are the
        ' text around the quoted value in the page script.
        FileName = Mid$(FullText, PosStart + 17, PosEnd - 2 - (PosStart + 17))
        FileName = FileName & ".flv"

        StartMark = "sGlobalContentFilePath"
        PosStart = InStr(FullText, StartMark, CompareMethod.Text)
        PosEnd = InStr(FullText, "sGlobalContentUrl", CompareMethod.Text)

        If PosStart = 0 Or PosEnd < PosStart + 26 Then
            MsgBox("Load URL before clicking download button")
            Exit Sub
        End If
        ' "sGlobalContentFilePath" is 22 characters, so + 24 applies the same two-character skip.
        ' With PosStart = 600 and PosEnd = 680, the path runs from 624 for 54 characters.
        FullPath = Mid$(FullText, PosStart + 24, PosEnd - 2 - (PosStart + 24))
        FullPath = FullPath & "/"

        StartMark = "so.addVariable('sVidLoc', '"
        PosStart = InStr(FullText, StartMark, CompareMethod.Text)
        ' This end marker is the rest of the page's own expression that builds the video address,
        ' so the text between the two markers is its leading base address.
        PosEnd = InStr(FullText, "'+sGlobalContentFilePath+'/'+sGlobalFileName+'.flv'", CompareMethod.Text)
        If PosStart = 0 Or PosEnd < PosStart + 27 Then
            MsgBox("Load URL before clicking download button")
            Exit Sub
        End If
        ' The start marker is exactly 27 characters, so the base runs from just after it up to the
        ' character before the end marker.
        BaseUrl = Mid$(FullText, PosStart + 27, PosEnd - (PosStart + 27))
        frmBreak.Close()
        ' Rebuilds the address the page script forms, base + path + "/" + name + ".flv", from the
        ' three pieces found above.
        frmBreak.WebBrowser1.Url = New Uri(BaseUrl & FullPath & FileName)

    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  XTUBE **************************************************************
    ' ***********************************************************************************************************************

    ' ***********************************************************************************************************************
    Private Sub ActivateSiteToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSiteToolStripMenuItem4.Click
        frmXtube.MdiParent = Me
        frmXtube.Show()
    End Sub

    ' ***********************************************************************************************************************
    Private Sub GetVideoToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetVideoToolStripMenuItem4.Click
        Dim FullText, EndMark, StartMark, RemoveMark2, RemoveMark1 As String
        Dim PosSt, PosEnd, PosEnd1, PosEnd2 As Long
        Dim SiteUrl, TrimStart, TrimEnd As String

        FullText = frmXtube.WebBrowser1.Url.OriginalString

        StartMark = "&a="
        RemoveMark1 = "&b="
        EndMark = "&s="
        RemoveMark2 = "/watch.php?v"

        PosSt = InStr(FullText, StartMark, CompareMethod.Text)
        PosEnd1 = InStr(FullText, RemoveMark1, CompareMethod.Text)
        PosEnd2 = InStr(FullText, EndMark, CompareMethod.Text)
        ' Only the two values and the site prefix come from the address. For example,
        ' "&a=abc&b=def&s=" with &a= at 30 gives &b= at 36 and &s= at 42.
        PosEnd = InStr(FullText, RemoveMark2, CompareMethod.Text)

        ' Each marker is 3 characters, so + 3 skips it. An address without the markers &a=, &b=,
        ' &s=, in that order, would give Mid$ a negative length: it holds no video, so say so.
        If PosSt = 0 Or PosEnd1 < PosSt + 3 Or PosEnd2 < PosEnd1 + 3 Then
            MsgBox("Load URL before clicking download button")
            Exit Sub
        End If
        ' Continuing the example, this starts at 33 and takes 36 - 30 - 3 = 3 characters, "abc".
        TrimStart = Mid$(FullText, PosSt + 3, PosEnd1 - PosSt - 3)
        ' Starts at 39 and takes 42 - 36 - 3 = 3 characters, "def".
        TrimEnd = Mid$(FullText, PosEnd1 + 3, PosEnd2 - PosEnd1 - 3)
        ' Keeps the address up to and including the "/" that opens "/watch.php?v".
        SiteUrl = Mid$(FullText, 1, PosEnd)
        frmXtube.Close()
        frmXtube.WebBrowser1.Url = New Uri(SiteUrl & "/videos/" & TrimStart & "/" & TrimEnd & ".flv")
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  PIN CONTROL *******************************************************
    ' ***********************************************************************************************************************

    Private Sub PINAccessToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows the access-control form inside this window, reusing its default instance like the
        ' site forms do.
        frmAccessControl.MdiParent = Me
        frmAccessControl.Show()
    End Sub

    ' ***********************************************************************************************************************
    ' *************************************************  HELP *******************************************************
    ' ***********************************************************************************************************************

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The About form opens as an MDI child too, so closing all children also closes it.
        frmAbout.MdiParent = Me
        frmAbout.Show()
    End Sub

End Class
