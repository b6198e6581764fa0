<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MDIParent1Tests

    <Fact>
    Public Sub AboutShowsNameAndVersion()
        Dim main As New MDIParent1
        main.Show()
        main.AboutToolStripMenuItem.PerformClick()
        Dim about = Global.VidVac_V2.My.MyProject.Forms.frmAbout
        Assert.Same(main, about.MdiParent)
        Assert.True(about.Visible)
        Assert.Equal("VidVacV2" & vbCrLf & "Version 1.0.0.0", about.Label1.Text)
        main.Close()
    End Sub

End Class
