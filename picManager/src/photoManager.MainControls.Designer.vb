Partial Class photoManager
    Inherits System.Windows.Forms.Form

    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents picMinimize As System.Windows.Forms.PictureBox
    Friend WithEvents picAbout As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picRegister As System.Windows.Forms.PictureBox
    Friend WithEvents picBuy As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents ctmnuHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuTweetUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEMailUs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGoToFAQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sbarStripPhManager As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarWait As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarSpring As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarStats As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarClock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSourceSelect As System.Windows.Forms.PictureBox
    Friend WithEvents lbSourcePath As System.Windows.Forms.Label
    Friend WithEvents lbSubFoldersInclude As System.Windows.Forms.Label
    Friend WithEvents picSubFoldersCheck As System.Windows.Forms.PictureBox
    Friend WithEvents txSourcePath As System.Windows.Forms.TextBox
    Friend WithEvents imgTreeIcons As System.Windows.Forms.ImageList
    Friend WithEvents lbExtList As System.Windows.Forms.Label
    Friend WithEvents picSrchOptions As System.Windows.Forms.PictureBox
    Friend WithEvents lbSrch02 As System.Windows.Forms.Label
    Friend WithEvents lbTrvFolderFile01 As System.Windows.Forms.Label
    Friend WithEvents picSlideshow As System.Windows.Forms.PictureBox
    Friend WithEvents picGridView As System.Windows.Forms.PictureBox
    Friend WithEvents picGeoLocation As System.Windows.Forms.PictureBox
    Friend WithEvents picFullScreen As System.Windows.Forms.PictureBox
    Friend WithEvents picDefaults As System.Windows.Forms.PictureBox
    Friend WithEvents picExifInfo As System.Windows.Forms.PictureBox
    Friend WithEvents lbTrvTitle As System.Windows.Forms.Label
    Friend WithEvents trvSourceFiles As System.Windows.Forms.TreeView
    Friend WithEvents panSTabProcOpt01 As System.Windows.Forms.Panel
    Friend WithEvents panSTabProcOpt02 As System.Windows.Forms.Panel
    Friend WithEvents lbStab01 As System.Windows.Forms.Label
End Class
