<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.GeneralInterestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GoogleVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GetVideoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YouTubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateSiteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GetVideoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.IFilmToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateSiteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GetVideoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.RevverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateSiteToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GetVideoToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.OtherCategoriesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XTubeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ActivateSiteToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.GetVideoToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeneralInterestToolStripMenuItem, Me.OtherCategoriesToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(632, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'GeneralInterestToolStripMenuItem
        '
        Me.GeneralInterestToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GoogleVideoToolStripMenuItem, Me.YouTubeToolStripMenuItem, Me.IFilmToolStripMenuItem, Me.RevverToolStripMenuItem})
        Me.GeneralInterestToolStripMenuItem.Name = "GeneralInterestToolStripMenuItem"
        Me.GeneralInterestToolStripMenuItem.Size = New System.Drawing.Size(98, 20)
        Me.GeneralInterestToolStripMenuItem.Text = "General Interest"
        '
        'GoogleVideoToolStripMenuItem
        '
        Me.GoogleVideoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateSiteToolStripMenuItem, Me.GetVideoToolStripMenuItem})
        Me.GoogleVideoToolStripMenuItem.Enabled = False
        Me.GoogleVideoToolStripMenuItem.Name = "GoogleVideoToolStripMenuItem"
        Me.GoogleVideoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.GoogleVideoToolStripMenuItem.Text = "Google Video"
        '
        'ActivateSiteToolStripMenuItem
        '
        Me.ActivateSiteToolStripMenuItem.Name = "ActivateSiteToolStripMenuItem"
        Me.ActivateSiteToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ActivateSiteToolStripMenuItem.Text = "Activate Site"
        '
        'GetVideoToolStripMenuItem
        '
        Me.GetVideoToolStripMenuItem.Name = "GetVideoToolStripMenuItem"
        Me.GetVideoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.GetVideoToolStripMenuItem.Text = "Get Video"
        '
        'YouTubeToolStripMenuItem
        '
        Me.YouTubeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateSiteToolStripMenuItem1, Me.GetVideoToolStripMenuItem1})
        Me.YouTubeToolStripMenuItem.Enabled = False
        Me.YouTubeToolStripMenuItem.Name = "YouTubeToolStripMenuItem"
        Me.YouTubeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.YouTubeToolStripMenuItem.Text = "You Tube"
        '
        'ActivateSiteToolStripMenuItem1
        '
        Me.ActivateSiteToolStripMenuItem1.Name = "ActivateSiteToolStripMenuItem1"
        Me.ActivateSiteToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.ActivateSiteToolStripMenuItem1.Text = "Activate Site"
        '
        'GetVideoToolStripMenuItem1
        '
        Me.GetVideoToolStripMenuItem1.Name = "GetVideoToolStripMenuItem1"
        Me.GetVideoToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.GetVideoToolStripMenuItem1.Text = "Get Video"
        '
        'IFilmToolStripMenuItem
        '
        Me.IFilmToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateSiteToolStripMenuItem2, Me.GetVideoToolStripMenuItem2})
        Me.IFilmToolStripMenuItem.Name = "IFilmToolStripMenuItem"
        Me.IFilmToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.IFilmToolStripMenuItem.Text = "iFilm"
        '
        'ActivateSiteToolStripMenuItem2
        '
        Me.ActivateSiteToolStripMenuItem2.Name = "ActivateSiteToolStripMenuItem2"
        Me.ActivateSiteToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.ActivateSiteToolStripMenuItem2.Text = "Activate Site"
        '
        'GetVideoToolStripMenuItem2
        '
        Me.GetVideoToolStripMenuItem2.Name = "GetVideoToolStripMenuItem2"
        Me.GetVideoToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.GetVideoToolStripMenuItem2.Text = "Get Video"
        '
        'RevverToolStripMenuItem
        '
        Me.RevverToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateSiteToolStripMenuItem3, Me.GetVideoToolStripMenuItem3})
        Me.RevverToolStripMenuItem.Name = "RevverToolStripMenuItem"
        Me.RevverToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.RevverToolStripMenuItem.Text = "Break.com"
        '
        'ActivateSiteToolStripMenuItem3
        '
        Me.ActivateSiteToolStripMenuItem3.Name = "ActivateSiteToolStripMenuItem3"
        Me.ActivateSiteToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.ActivateSiteToolStripMenuItem3.Text = "Activate Site"
        '
        'GetVideoToolStripMenuItem3
        '
        Me.GetVideoToolStripMenuItem3.Name = "GetVideoToolStripMenuItem3"
        Me.GetVideoToolStripMenuItem3.Size = New System.Drawing.Size(152, 22)
        Me.GetVideoToolStripMenuItem3.Text = "Get Video"
        '
        'OtherCategoriesToolStripMenuItem
        '
        Me.OtherCategoriesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XTubeToolStripMenuItem})
        Me.OtherCategoriesToolStripMenuItem.Name = "OtherCategoriesToolStripMenuItem"
        Me.OtherCategoriesToolStripMenuItem.Size = New System.Drawing.Size(102, 20)
        Me.OtherCategoriesToolStripMenuItem.Text = "Other Categories"
        '
        'XTubeToolStripMenuItem
        '
        Me.XTubeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivateSiteToolStripMenuItem4, Me.GetVideoToolStripMenuItem4})
        Me.XTubeToolStripMenuItem.Enabled = False
        Me.XTubeToolStripMenuItem.Name = "XTubeToolStripMenuItem"
        Me.XTubeToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.XTubeToolStripMenuItem.Text = "X Tube"
        '
        'ActivateSiteToolStripMenuItem4
        '
        Me.ActivateSiteToolStripMenuItem4.Name = "ActivateSiteToolStripMenuItem4"
        Me.ActivateSiteToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
        Me.ActivateSiteToolStripMenuItem4.Text = "Activate Site"
        '
        'GetVideoToolStripMenuItem4
        '
        Me.GetVideoToolStripMenuItem4.Name = "GetVideoToolStripMenuItem4"
        Me.GetVideoToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
        Me.GetVideoToolStripMenuItem4.Text = "Get Video"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(111, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(111, 6)
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(632, 453)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.Name = "MDIParent1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VidVac V2 - CyriTro Ltd "
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GeneralInterestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoogleVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents YouTubeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IFilmToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OtherCategoriesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XTubeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateSiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetVideoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateSiteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetVideoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateSiteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetVideoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateSiteToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetVideoToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateSiteToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetVideoToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem


End Class
