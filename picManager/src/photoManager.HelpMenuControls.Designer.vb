Partial Class photoManager
    Inherits System.Windows.Forms.Form

    Friend WithEvents picHelpTDate As System.Windows.Forms.PictureBox
    Friend WithEvents ctmnuFile As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents StartOverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbPicInfo As System.Windows.Forms.Label
    Friend WithEvents picDelete As System.Windows.Forms.PictureBox
    Friend WithEvents lbPicTitle As System.Windows.Forms.Label
    Friend WithEvents picMoreInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpWMark As System.Windows.Forms.PictureBox
    Friend WithEvents picWMUseGraphic As System.Windows.Forms.PictureBox
    Friend WithEvents lbWMOpacity As System.Windows.Forms.Label
    Friend WithEvents picBR As System.Windows.Forms.PictureBox
    Friend WithEvents picBC As System.Windows.Forms.PictureBox
    Friend WithEvents picBL As System.Windows.Forms.PictureBox
    Friend WithEvents picMR As System.Windows.Forms.PictureBox
    Friend WithEvents picMC As System.Windows.Forms.PictureBox
    Friend WithEvents picML As System.Windows.Forms.PictureBox
    Friend WithEvents picTR As System.Windows.Forms.PictureBox
    Friend WithEvents picTC As System.Windows.Forms.PictureBox
    Friend WithEvents picTL As System.Windows.Forms.PictureBox
    Friend WithEvents lbLocation As System.Windows.Forms.Label
    Friend WithEvents picHelpProcExten As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpFixRotation As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpGPS As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpDescription As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpAuthor As System.Windows.Forms.PictureBox
    Friend WithEvents cmnuCText As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyrightMark As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCRightNotice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbFilterByDate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents picWMTextWizard As System.Windows.Forms.PictureBox
    Friend WithEvents lbCheckedCount As System.Windows.Forms.Label
    Friend WithEvents cmnuCTextSeparator01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmnuCopyAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picExifScrub As System.Windows.Forms.PictureBox
    Friend WithEvents picShare As System.Windows.Forms.PictureBox
    Friend WithEvents picTweet As System.Windows.Forms.PictureBox
    Friend WithEvents mnuWebEMail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManual As System.Windows.Forms.ToolStripMenuItem
End Class
