Partial Class fRegPM
    Inherits System.Windows.Forms.Form

    Friend WithEvents sbarStripRegister As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents panCurrent As System.Windows.Forms.Panel
    Friend WithEvents grpCurrentInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblVMWare02 As System.Windows.Forms.Label
    Friend WithEvents lblVMWare01 As System.Windows.Forms.Label
    Friend WithEvents lblExpire02 As System.Windows.Forms.Label
    Friend WithEvents lblTL02 As System.Windows.Forms.Label
    Friend WithEvents lblLicenseLevel As System.Windows.Forms.Label
    Friend WithEvents lblLicenseKey As System.Windows.Forms.Label
    Friend WithEvents lblWorkstation As System.Windows.Forms.Label
    Friend WithEvents lblSerialNo As System.Windows.Forms.Label
    Friend WithEvents lblUserEMail As System.Windows.Forms.Label
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblTL01 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblExpire01 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents picCI_NewRequest As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbCI_Pro As System.Windows.Forms.Label
    Friend WithEvents picCI_Exit As System.Windows.Forms.PictureBox
    Friend WithEvents lbCI_Trial As System.Windows.Forms.Label
    Friend WithEvents picCI_Unlock As System.Windows.Forms.PictureBox
    Friend WithEvents lbCI_TLimit As System.Windows.Forms.Label
    Friend WithEvents picCI_Pro As System.Windows.Forms.PictureBox
    Friend WithEvents grpRequestType As System.Windows.Forms.GroupBox
    Friend WithEvents picCI_Trial As System.Windows.Forms.PictureBox
    Friend WithEvents picCI_TLimit As System.Windows.Forms.PictureBox
    Friend WithEvents panGotKey As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picKeyApply As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents picKeyGoBack As System.Windows.Forms.PictureBox
    Friend WithEvents picKeyReset As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lbRCompany As System.Windows.Forms.Label
    Friend WithEvents lbRUser As System.Windows.Forms.Label
    Friend WithEvents lbREMail As System.Windows.Forms.Label
    Friend WithEvents lbRSerial As System.Windows.Forms.Label

    ''' <summary>
    ''' Plainest layout: a drag bar, three panels in one place (current licence, request, key) and the
    ''' status bar. Every picture button has its Name set, since the handlers dispatch by Name.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.lbDragBar = New Label With {.Name = "lbDragBar", .Location = New Point(0, 0), .Size = New Size(604, 32), .Text = "   LICENSE REGISTRATION", .TextAlign = ContentAlignment.MiddleLeft, .BackColor = Color.DimGray, .ForeColor = Color.White}
        Me.picClose = New PictureBox With {.Name = "picClose", .Location = New Point(606, 2), .Size = New Size(28, 28), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.ExitSquare50}
        Me.sbarStatus = New ToolStripStatusLabel With {.Name = "sbarStatus"}
        Me.sbarExMsg = New ToolStripStatusLabel With {.Name = "sbarExMsg", .ForeColor = Color.DarkRed, .Visible = False}
        Me.sbarStripRegister = New StatusStrip With {.Name = "sbarStripRegister"}
        Me.sbarStripRegister.Items.AddRange(New ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})

        ' Current licence
        Me.panCurrent = New Panel With {.Name = "panCurrent", .Location = New Point(0, 34), .Size = New Size(640, 330)}
        Me.grpCurrentInfo = New GroupBox With {.Name = "grpCurrentInfo", .Location = New Point(10, 4), .Size = New Size(400, 318), .Text = "Current License"}
        Me.Label6 = New Label With {.Name = "Label6", .Location = New Point(10, 24), .AutoSize = True, .Text = "Application:"}
        Me.lblAppName = New Label With {.Name = "lblAppName", .Location = New Point(120, 24), .Size = New Size(270, 20)}
        Me.Label7 = New Label With {.Name = "Label7", .Location = New Point(10, 48), .AutoSize = True, .Text = "Company:"}
        Me.lblCompany = New Label With {.Name = "lblCompany", .Location = New Point(120, 48), .Size = New Size(270, 20)}
        Me.Label8 = New Label With {.Name = "Label8", .Location = New Point(10, 72), .AutoSize = True, .Text = "User:"}
        Me.lblUserName = New Label With {.Name = "lblUserName", .Location = New Point(120, 72), .Size = New Size(270, 20)}
        Me.Label9 = New Label With {.Name = "Label9", .Location = New Point(10, 96), .AutoSize = True, .Text = "E-Mail:"}
        Me.lblUserEMail = New Label With {.Name = "lblUserEMail", .Location = New Point(120, 96), .Size = New Size(270, 20)}
        Me.Label10 = New Label With {.Name = "Label10", .Location = New Point(10, 120), .AutoSize = True, .Text = "Workstation:"}
        Me.lblWorkstation = New Label With {.Name = "lblWorkstation", .Location = New Point(120, 120), .Size = New Size(270, 20)}
        Me.Label12 = New Label With {.Name = "Label12", .Location = New Point(10, 144), .AutoSize = True, .Text = "Serial #:"}
        Me.lblSerialNo = New Label With {.Name = "lblSerialNo", .Location = New Point(120, 144), .Size = New Size(270, 20)}
        Me.Label13 = New Label With {.Name = "Label13", .Location = New Point(10, 168), .AutoSize = True, .Text = "License Key:"}
        Me.lblLicenseKey = New Label With {.Name = "lblLicenseKey", .Location = New Point(120, 168), .Size = New Size(270, 20)}
        Me.Label14 = New Label With {.Name = "Label14", .Location = New Point(10, 192), .AutoSize = True, .Text = "License Level:"}
        Me.lblLicenseLevel = New Label With {.Name = "lblLicenseLevel", .Location = New Point(120, 192), .Size = New Size(270, 20)}
        Me.lblTL01 = New Label With {.Name = "lblTL01", .Location = New Point(10, 216), .AutoSize = True, .Text = "TL Serial #:", .Visible = False}
        Me.lblTL02 = New Label With {.Name = "lblTL02", .Location = New Point(120, 216), .Size = New Size(270, 20), .Visible = False}
        Me.lblExpire01 = New Label With {.Name = "lblExpire01", .Location = New Point(10, 240), .AutoSize = True, .Text = "Days Left:", .Visible = False}
        Me.lblExpire02 = New Label With {.Name = "lblExpire02", .Location = New Point(120, 240), .Size = New Size(270, 20), .Visible = False}
        Me.lblVMWare01 = New Label With {.Name = "lblVMWare01", .Location = New Point(10, 264), .AutoSize = True, .Visible = False}
        Me.lblVMWare02 = New Label With {.Name = "lblVMWare02", .Location = New Point(120, 264), .Size = New Size(270, 20), .Visible = False}
        Me.grpCurrentInfo.Controls.AddRange(New Control() {Me.Label6, Me.lblAppName, Me.Label7, Me.lblCompany, Me.Label8, Me.lblUserName, _
            Me.Label9, Me.lblUserEMail, Me.Label10, Me.lblWorkstation, Me.Label12, Me.lblSerialNo, Me.Label13, Me.lblLicenseKey, _
            Me.Label14, Me.lblLicenseLevel, Me.lblTL01, Me.lblTL02, Me.lblExpire01, Me.lblExpire02, Me.lblVMWare01, Me.lblVMWare02})
        Me.grpRequestType = New GroupBox With {.Name = "grpRequestType", .Location = New Point(420, 4), .Size = New Size(210, 120), .Text = "Request Type"}
        Me.picCI_Trial = New PictureBox With {.Name = "picCI_Trial", .Location = New Point(12, 24), .Size = New Size(20, 20), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.lbCI_Trial = New Label With {.Name = "lbCI_Trial", .Location = New Point(40, 26), .AutoSize = True, .Text = "Trial"}
        Me.picCI_TLimit = New PictureBox With {.Name = "picCI_TLimit", .Location = New Point(12, 54), .Size = New Size(20, 20), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.lbCI_TLimit = New Label With {.Name = "lbCI_TLimit", .Location = New Point(40, 56), .AutoSize = True, .Text = "Time Limited"}
        Me.picCI_Pro = New PictureBox With {.Name = "picCI_Pro", .Location = New Point(12, 84), .Size = New Size(20, 20), .SizeMode = PictureBoxSizeMode.Zoom}
        Me.lbCI_Pro = New Label With {.Name = "lbCI_Pro", .Location = New Point(40, 86), .AutoSize = True, .Text = "PRO"}
        Me.grpRequestType.Controls.AddRange(New Control() {Me.picCI_Trial, Me.lbCI_Trial, Me.picCI_TLimit, Me.lbCI_TLimit, Me.picCI_Pro, Me.lbCI_Pro})
        Me.picCI_NewRequest = New PictureBox With {.Name = "picCI_NewRequest", .Location = New Point(430, 140), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnOK_CheckGreen30}
        Me.Label5 = New Label With {.Name = "Label5", .Location = New Point(470, 147), .AutoSize = True, .Text = "New license request"}
        Me.picCI_Unlock = New PictureBox With {.Name = "picCI_Unlock", .Location = New Point(430, 180), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnUnlock30}
        Me.Label4 = New Label With {.Name = "Label4", .Location = New Point(470, 187), .AutoSize = True, .Text = "I have a key"}
        Me.picCI_Exit = New PictureBox With {.Name = "picCI_Exit", .Location = New Point(430, 220), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnCancel_XRed30}
        Me.panCurrent.Controls.AddRange(New Control() {Me.grpCurrentInfo, Me.grpRequestType, Me.picCI_NewRequest, Me.Label5, Me.picCI_Unlock, Me.Label4, Me.picCI_Exit})

        ' New request
        Me.panRequest = New Panel With {.Name = "panRequest", .Location = New Point(0, 34), .Size = New Size(640, 330), .Visible = False}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(20, 14), .AutoSize = True, .Text = "Company:"}
        Me.txRCompany = New TextBox With {.Name = "txRCompany", .Location = New Point(130, 10), .Size = New Size(480, 22)}
        Me.Label23 = New Label With {.Name = "Label23", .Location = New Point(20, 44), .AutoSize = True, .Text = "First Name:"}
        Me.txRFName = New TextBox With {.Name = "txRFName", .Location = New Point(130, 40), .Size = New Size(480, 22)}
        Me.Label25 = New Label With {.Name = "Label25", .Location = New Point(20, 74), .AutoSize = True, .Text = "Last Name:"}
        Me.txRLName = New TextBox With {.Name = "txRLName", .Location = New Point(130, 70), .Size = New Size(480, 22)}
        Me.Label26 = New Label With {.Name = "Label26", .Location = New Point(20, 104), .AutoSize = True, .Text = "E-Mail:"}
        Me.txREmail = New TextBox With {.Name = "txREmail", .Location = New Point(130, 100), .Size = New Size(480, 22)}
        Me.Label27 = New Label With {.Name = "Label27", .Location = New Point(20, 134), .AutoSize = True, .Text = "Order #:"}
        Me.txROrder = New TextBox With {.Name = "txROrder", .Location = New Point(130, 130), .Size = New Size(480, 22)}
        Me.Label30 = New Label With {.Name = "Label30", .Location = New Point(20, 164), .AutoSize = True, .Text = "Comments:"}
        Me.txRComments = New TextBox With {.Name = "txRComments", .Location = New Point(130, 160), .Size = New Size(480, 100), .Multiline = True}
        Me.picREmail = New PictureBox With {.Name = "picREmail", .Location = New Point(130, 280), .Size = New Size(35, 35), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnMail35}
        Me.picRPhone = New PictureBox With {.Name = "picRPhone", .Location = New Point(180, 280), .Size = New Size(35, 35), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnPhone35}
        Me.picRGotKey = New PictureBox With {.Name = "picRGotKey", .Location = New Point(230, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnUnlock30}
        Me.picRBack = New PictureBox With {.Name = "picRBack", .Location = New Point(530, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnGoBack30}
        Me.picRCancel = New PictureBox With {.Name = "picRCancel", .Location = New Point(580, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnCancel_XRed30}
        Me.panRequest.Controls.AddRange(New Control() {Me.Label3, Me.txRCompany, Me.Label23, Me.txRFName, Me.Label25, Me.txRLName, Me.Label26, Me.txREmail, _
            Me.Label27, Me.txROrder, Me.Label30, Me.txRComments, Me.picREmail, Me.picRPhone, Me.picRGotKey, Me.picRBack, Me.picRCancel})

        ' I have a key
        Me.panGotKey = New Panel With {.Name = "panGotKey", .Location = New Point(0, 34), .Size = New Size(640, 330), .Visible = False}
        Me.GroupBox2 = New GroupBox With {.Name = "GroupBox2", .Location = New Point(10, 4), .Size = New Size(620, 130), .Text = "License Holder"}
        Me.Label17 = New Label With {.Name = "Label17", .Location = New Point(10, 24), .AutoSize = True, .Text = "Company:"}
        Me.lbRCompany = New Label With {.Name = "lbRCompany", .Location = New Point(120, 24), .Size = New Size(480, 20)}
        Me.Label19 = New Label With {.Name = "Label19", .Location = New Point(10, 50), .AutoSize = True, .Text = "User:"}
        Me.lbRUser = New Label With {.Name = "lbRUser", .Location = New Point(120, 50), .Size = New Size(480, 20)}
        Me.Label20 = New Label With {.Name = "Label20", .Location = New Point(10, 76), .AutoSize = True, .Text = "E-Mail:"}
        Me.lbREMail = New Label With {.Name = "lbREMail", .Location = New Point(120, 76), .Size = New Size(480, 20)}
        Me.Label22 = New Label With {.Name = "Label22", .Location = New Point(10, 102), .AutoSize = True, .Text = "Serial #:"}
        Me.lbRSerial = New Label With {.Name = "lbRSerial", .Location = New Point(120, 102), .Size = New Size(480, 20)}
        Me.GroupBox2.Controls.AddRange(New Control() {Me.Label17, Me.lbRCompany, Me.Label19, Me.lbRUser, Me.Label20, Me.lbREMail, Me.Label22, Me.lbRSerial})
        Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(20, 154), .AutoSize = True, .Text = "License Key:"}
        Me.txRKey01 = New TextBox With {.Name = "txRKey01", .Location = New Point(130, 150), .Size = New Size(70, 22), .MaxLength = 6}
        Me.Label56 = New Label With {.Name = "Label56", .Location = New Point(202, 154), .Size = New Size(12, 20), .Text = "-"}
        Me.txRKey02 = New TextBox With {.Name = "txRKey02", .Location = New Point(216, 150), .Size = New Size(80, 22), .MaxLength = 7}
        Me.Label58 = New Label With {.Name = "Label58", .Location = New Point(298, 154), .Size = New Size(12, 20), .Text = "-"}
        Me.txRKey03 = New TextBox With {.Name = "txRKey03", .Location = New Point(312, 150), .Size = New Size(50, 22), .MaxLength = 4}
        Me.Label60 = New Label With {.Name = "Label60", .Location = New Point(364, 154), .Size = New Size(12, 20), .Text = "-"}
        Me.txRKey04 = New TextBox With {.Name = "txRKey04", .Location = New Point(378, 150), .Size = New Size(90, 22), .MaxLength = 8}
        Me.picKeyPaste = New PictureBox With {.Name = "picKeyPaste", .Location = New Point(480, 142), .Size = New Size(40, 40), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnClipboard40_Disabled, .Enabled = False}
        Me.Label2 = New Label With {.Name = "Label2", .Location = New Point(20, 190), .AutoSize = True, .Text = "New Level:"}
        Me.lbRLicLevel = New Label With {.Name = "lbRLicLevel", .Location = New Point(130, 190), .Size = New Size(200, 20)}
        Me.lblTLSerial = New Label With {.Name = "lblTLSerial", .Location = New Point(20, 220), .AutoSize = True, .Text = "TL Serial #:", .Visible = False}
        Me.txRTLSerial = New TextBox With {.Name = "txRTLSerial", .Location = New Point(130, 216), .Size = New Size(200, 22), .Visible = False}
        Me.lblRDaysLeft = New Label With {.Name = "lblRDaysLeft", .Location = New Point(350, 220), .AutoSize = True, .Text = "Days Left:", .Visible = False}
        Me.txRDaysLeft = New TextBox With {.Name = "txRDaysLeft", .Location = New Point(430, 216), .Size = New Size(60, 22), .ReadOnly = True, .Visible = False}
        Me.picKeyApply = New PictureBox With {.Name = "picKeyApply", .Location = New Point(130, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnOK_CheckGreen30}
        Me.picKeyReset = New PictureBox With {.Name = "picKeyReset", .Location = New Point(180, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnRecycle30}
        Me.picKeyGoBack = New PictureBox With {.Name = "picKeyGoBack", .Location = New Point(580, 282), .Size = New Size(30, 30), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.btnGoBack30}
        Me.panGotKey.Controls.AddRange(New Control() {Me.GroupBox2, Me.Label1, Me.txRKey01, Me.Label56, Me.txRKey02, Me.Label58, Me.txRKey03, Me.Label60, Me.txRKey04, _
            Me.picKeyPaste, Me.Label2, Me.lbRLicLevel, Me.lblTLSerial, Me.txRTLSerial, Me.lblRDaysLeft, Me.txRDaysLeft, Me.picKeyApply, Me.picKeyReset, Me.picKeyGoBack})

        Me.ClientSize = New Size(640, 390)
        Me.Controls.AddRange(New Control() {Me.lbDragBar, Me.picClose, Me.panCurrent, Me.panRequest, Me.panGotKey, Me.sbarStripRegister})
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "fRegPM"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "License Registration"
    End Sub
End Class
