Partial Class fRegisterSimple
    Inherits System.Windows.Forms.Form

    Friend WithEvents grpRequestInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txRQOrder As System.Windows.Forms.TextBox
    Friend WithEvents cmdActivateTrial As System.Windows.Forms.Button
    Friend WithEvents cmdTHaveKey As System.Windows.Forms.Button
    Friend WithEvents cmdTClose As System.Windows.Forms.Button
    Friend WithEvents cmdTEMail As System.Windows.Forms.Button
    Friend WithEvents cmdTPhone As System.Windows.Forms.Button
    Friend WithEvents grpOptionalInfo As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txRQComments As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txRQLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txRQCompany As System.Windows.Forms.TextBox
    Friend WithEvents txRQFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txRQEMail As System.Windows.Forms.TextBox
    Friend WithEvents cmdTPrevious As System.Windows.Forms.Button
    Friend WithEvents grpCurrentInfo As System.Windows.Forms.GroupBox
    Friend WithEvents grpRequestType As System.Windows.Forms.GroupBox
    Friend WithEvents optPro As System.Windows.Forms.RadioButton
    Friend WithEvents optTrial As System.Windows.Forms.RadioButton
    Friend WithEvents optTL As System.Windows.Forms.RadioButton
    Friend WithEvents cmdCPRO As System.Windows.Forms.Button
    Friend WithEvents cmdCTL As System.Windows.Forms.Button
    Friend WithEvents cmdCTrial As System.Windows.Forms.Button
    Friend WithEvents cmdCHaveKey As System.Windows.Forms.Button
    Friend WithEvents cmdClose01 As System.Windows.Forms.Button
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
    Friend WithEvents sbarStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents sbarExMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents grpHaveKey As System.Windows.Forms.GroupBox
    Friend WithEvents grpRegisterLKeyInfo As System.Windows.Forms.GroupBox
    Friend WithEvents lblTLSerial As System.Windows.Forms.Label
    Friend WithEvents cmdRPaste As System.Windows.Forms.Button

    ''' <summary>
    ''' Plainest layout: a drag bar, the three group boxes that Load and the buttons swap by Left (current
    ''' licence, request, key) and the status bar. optPro starts checked, so only cmdCPRO starts visible.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.lbDragBar = New Label With {.Name = "lbDragBar", .Location = New Point(0, 0), .Size = New Size(520, 40), .Text = "   SOFTWARE REGISTRATION", .TextAlign = ContentAlignment.MiddleLeft, .BackColor = Color.DimGray, .ForeColor = Color.White}
        Me.picLogoNew = New PictureBox With {.Name = "picLogoNew", .Location = New Point(520, 0), .Size = New Size(40, 40), .SizeMode = PictureBoxSizeMode.Zoom, .Image = My.Resources.pelroriaKeyCornerIcon, .Cursor = Cursors.Hand}
        Me.sbarStatus = New ToolStripStatusLabel With {.Name = "sbarStatus"}
        Me.sbarExMsg = New ToolStripStatusLabel With {.Name = "sbarExMsg", .ForeColor = Color.DarkRed, .Visible = False}
        Me.sbarStrip = New StatusStrip With {.Name = "sbarStrip"}
        Me.sbarStrip.Items.AddRange(New ToolStripItem() {Me.sbarStatus, Me.sbarExMsg})

        ' Current licence
        Me.grpCurrentInfo = New GroupBox With {.Name = "grpCurrentInfo", .Location = New Point(12, 47), .Size = New Size(536, 330), .Text = "Current License"}
        Me.Label6 = New Label With {.Name = "Label6", .Location = New Point(10, 24), .AutoSize = True, .Text = "Application:"}
        Me.lblAppName = New Label With {.Name = "lblAppName", .Location = New Point(120, 24), .Size = New Size(400, 20)}
        Me.Label7 = New Label With {.Name = "Label7", .Location = New Point(10, 46), .AutoSize = True, .Text = "Company:"}
        Me.lblCompany = New Label With {.Name = "lblCompany", .Location = New Point(120, 46), .Size = New Size(400, 20)}
        Me.Label8 = New Label With {.Name = "Label8", .Location = New Point(10, 68), .AutoSize = True, .Text = "User:"}
        Me.lblUserName = New Label With {.Name = "lblUserName", .Location = New Point(120, 68), .Size = New Size(400, 20)}
        Me.Label9 = New Label With {.Name = "Label9", .Location = New Point(10, 90), .AutoSize = True, .Text = "E-Mail:"}
        Me.lblUserEMail = New Label With {.Name = "lblUserEMail", .Location = New Point(120, 90), .Size = New Size(400, 20)}
        Me.Label10 = New Label With {.Name = "Label10", .Location = New Point(10, 112), .AutoSize = True, .Text = "Workstation:"}
        Me.lblWorkstation = New Label With {.Name = "lblWorkstation", .Location = New Point(120, 112), .Size = New Size(400, 20)}
        Me.Label12 = New Label With {.Name = "Label12", .Location = New Point(10, 134), .AutoSize = True, .Text = "Serial #:"}
        Me.lblSerialNo = New Label With {.Name = "lblSerialNo", .Location = New Point(120, 134), .Size = New Size(400, 20)}
        Me.Label13 = New Label With {.Name = "Label13", .Location = New Point(10, 156), .AutoSize = True, .Text = "License Key:"}
        Me.lblLicenseKey = New Label With {.Name = "lblLicenseKey", .Location = New Point(120, 156), .Size = New Size(400, 20)}
        Me.Label14 = New Label With {.Name = "Label14", .Location = New Point(10, 178), .AutoSize = True, .Text = "License Level:"}
        Me.lblLicenseLevel = New Label With {.Name = "lblLicenseLevel", .Location = New Point(120, 178), .Size = New Size(150, 20)}
        Me.lblTL01 = New Label With {.Name = "lblTL01", .Location = New Point(280, 178), .AutoSize = True, .Text = "TL Serial #:", .Visible = False}
        Me.lblTL02 = New Label With {.Name = "lblTL02", .Location = New Point(370, 178), .Size = New Size(150, 20), .Visible = False}
        Me.lblExpire01 = New Label With {.Name = "lblExpire01", .Location = New Point(280, 200), .AutoSize = True, .Text = "Days Left:", .Visible = False}
        Me.lblExpire02 = New Label With {.Name = "lblExpire02", .Location = New Point(370, 200), .Size = New Size(150, 20), .Visible = False}
        Me.lblVMWare01 = New Label With {.Name = "lblVMWare01", .Location = New Point(10, 200), .AutoSize = True, .Visible = False}
        Me.lblVMWare02 = New Label With {.Name = "lblVMWare02", .Location = New Point(120, 200), .Size = New Size(150, 20), .Visible = False}
        Me.grpRequestType = New GroupBox With {.Name = "grpRequestType", .Location = New Point(10, 226), .Size = New Size(360, 94), .Text = "Request a License"}
        Me.optPro = New RadioButton With {.Name = "optPro", .Location = New Point(12, 22), .AutoSize = True, .Text = "PRO", .Checked = True}
        Me.optTL = New RadioButton With {.Name = "optTL", .Location = New Point(12, 44), .AutoSize = True, .Text = "Time Limited"}
        Me.optTrial = New RadioButton With {.Name = "optTrial", .Location = New Point(12, 66), .AutoSize = True, .Text = "Trial"}
        Me.cmdCPRO = New Button With {.Name = "cmdCPRO", .Location = New Point(230, 40), .Size = New Size(110, 28), .Text = "Continue >"}
        Me.cmdCTL = New Button With {.Name = "cmdCTL", .Location = New Point(230, 40), .Size = New Size(110, 28), .Text = "Continue >", .Visible = False}
        Me.cmdCTrial = New Button With {.Name = "cmdCTrial", .Location = New Point(230, 40), .Size = New Size(110, 28), .Text = "Continue >", .Visible = False}
        Me.grpRequestType.Controls.AddRange(New Control() {Me.optPro, Me.optTL, Me.optTrial, Me.cmdCPRO, Me.cmdCTL, Me.cmdCTrial})
        Me.cmdCHaveKey = New Button With {.Name = "cmdCHaveKey", .Location = New Point(400, 244), .Size = New Size(120, 28), .Text = "I Have a Key"}
        Me.cmdClose01 = New Button With {.Name = "cmdClose01", .Location = New Point(400, 284), .Size = New Size(120, 28), .Text = "Close"}
        Me.grpCurrentInfo.Controls.AddRange(New Control() {Me.Label6, Me.lblAppName, Me.Label7, Me.lblCompany, Me.Label8, Me.lblUserName, _
            Me.Label9, Me.lblUserEMail, Me.Label10, Me.lblWorkstation, Me.Label12, Me.lblSerialNo, Me.Label13, Me.lblLicenseKey, _
            Me.Label14, Me.lblLicenseLevel, Me.lblTL01, Me.lblTL02, Me.lblExpire01, Me.lblExpire02, Me.lblVMWare01, Me.lblVMWare02, _
            Me.grpRequestType, Me.cmdCHaveKey, Me.cmdClose01})

        ' License request
        Me.grpRequestInfo = New GroupBox With {.Name = "grpRequestInfo", .Location = New Point(12, 47), .Size = New Size(536, 330), .Text = "License Request"}
        Me.Label1 = New Label With {.Name = "Label1", .Location = New Point(10, 26), .AutoSize = True, .Text = "Company:"}
        Me.txRQCompany = New TextBox With {.Name = "txRQCompany", .Location = New Point(120, 22), .Size = New Size(400, 22)}
        Me.Label3 = New Label With {.Name = "Label3", .Location = New Point(10, 54), .AutoSize = True, .Text = "First Name:"}
        Me.txRQFirstName = New TextBox With {.Name = "txRQFirstName", .Location = New Point(120, 50), .Size = New Size(400, 22)}
        Me.Label16 = New Label With {.Name = "Label16", .Location = New Point(10, 82), .AutoSize = True, .Text = "Last Name:"}
        Me.txRQLastName = New TextBox With {.Name = "txRQLastName", .Location = New Point(120, 78), .Size = New Size(400, 22)}
        Me.Label24 = New Label With {.Name = "Label24", .Location = New Point(10, 110), .AutoSize = True, .Text = "E-Mail:"}
        Me.txRQEMail = New TextBox With {.Name = "txRQEMail", .Location = New Point(120, 106), .Size = New Size(400, 22)}
        Me.Label30 = New Label With {.Name = "Label30", .Location = New Point(10, 138), .AutoSize = True, .Text = "Order #:"}
        Me.txRQOrder = New TextBox With {.Name = "txRQOrder", .Location = New Point(120, 134), .Size = New Size(400, 22)}
        Me.grpOptionalInfo = New GroupBox With {.Name = "grpOptionalInfo", .Location = New Point(10, 164), .Size = New Size(516, 110), .Text = "Optional"}
        Me.Label51 = New Label With {.Name = "Label51", .Location = New Point(10, 22), .AutoSize = True, .Text = "Comments:"}
        Me.txRQComments = New TextBox With {.Name = "txRQComments", .Location = New Point(110, 20), .Size = New Size(396, 80), .Multiline = True}
        Me.grpOptionalInfo.Controls.AddRange(New Control() {Me.Label51, Me.txRQComments})
        Me.cmdTEMail = New Button With {.Name = "cmdTEMail", .Location = New Point(10, 288), .Size = New Size(90, 28), .Text = "E-Mail"}
        Me.cmdTPhone = New Button With {.Name = "cmdTPhone", .Location = New Point(104, 288), .Size = New Size(90, 28), .Text = "Phone"}
        Me.cmdActivateTrial = New Button With {.Name = "cmdActivateTrial", .Location = New Point(198, 288), .Size = New Size(100, 28), .Text = "Activate Trial", .Visible = False}
        Me.cmdTHaveKey = New Button With {.Name = "cmdTHaveKey", .Location = New Point(302, 288), .Size = New Size(90, 28), .Text = "I Have a Key"}
        Me.cmdTPrevious = New Button With {.Name = "cmdTPrevious", .Location = New Point(396, 288), .Size = New Size(60, 28), .Text = "< Back"}
        Me.cmdTClose = New Button With {.Name = "cmdTClose", .Location = New Point(460, 288), .Size = New Size(60, 28), .Text = "Close"}
        Me.grpRequestInfo.Controls.AddRange(New Control() {Me.Label1, Me.txRQCompany, Me.Label3, Me.txRQFirstName, Me.Label16, Me.txRQLastName, _
            Me.Label24, Me.txRQEMail, Me.Label30, Me.txRQOrder, Me.grpOptionalInfo, Me.cmdTEMail, Me.cmdTPhone, Me.cmdActivateTrial, _
            Me.cmdTHaveKey, Me.cmdTPrevious, Me.cmdTClose})

        ' I have a key
        Me.grpHaveKey = New GroupBox With {.Name = "grpHaveKey", .Location = New Point(12, 51), .Size = New Size(536, 326), .Text = "Register a License Key"}
        Me.grpRegisterLKeyInfo = New GroupBox With {.Name = "grpRegisterLKeyInfo", .Location = New Point(10, 20), .Size = New Size(516, 140), .Text = "License Holder"}
        Me.Label54 = New Label With {.Name = "Label54", .Location = New Point(10, 22), .AutoSize = True, .Text = "Company:"}
        Me.txtRCompany = New Label With {.Name = "txtRCompany", .Location = New Point(110, 22), .Size = New Size(396, 20)}
        Me.Label55 = New Label With {.Name = "Label55", .Location = New Point(10, 44), .AutoSize = True, .Text = "User:"}
        Me.txtRUserName = New Label With {.Name = "txtRUserName", .Location = New Point(110, 44), .Size = New Size(396, 20)}
        Me.Label59 = New Label With {.Name = "Label59", .Location = New Point(10, 66), .AutoSize = True, .Text = "E-Mail:"}
        Me.txtREMail = New Label With {.Name = "txtREMail", .Location = New Point(110, 66), .Size = New Size(396, 20)}
        Me.Label61 = New Label With {.Name = "Label61", .Location = New Point(10, 88), .AutoSize = True, .Text = "Serial #:"}
        Me.txtRSerialNo = New Label With {.Name = "txtRSerialNo", .Location = New Point(110, 88), .Size = New Size(396, 20)}
        Me.Label63 = New Label With {.Name = "Label63", .Location = New Point(10, 110), .AutoSize = True, .Text = "Level:"}
        Me.txtRLevel = New Label With {.Name = "txtRLevel", .Location = New Point(110, 110), .Size = New Size(396, 20)}
        Me.grpRegisterLKeyInfo.Controls.AddRange(New Control() {Me.Label54, Me.txtRCompany, Me.Label55, Me.txtRUserName, Me.Label59, Me.txtREMail, _
            Me.Label61, Me.txtRSerialNo, Me.Label63, Me.txtRLevel})
        Me.txtRKey01 = New TextBox With {.Name = "txtRKey01", .Location = New Point(10, 180), .Size = New Size(70, 22)}
        Me.Label56 = New Label With {.Name = "Label56", .Location = New Point(82, 184), .Size = New Size(12, 20), .Text = "-"}
        Me.txtRKey02 = New TextBox With {.Name = "txtRKey02", .Location = New Point(96, 180), .Size = New Size(80, 22)}
        Me.Label58 = New Label With {.Name = "Label58", .Location = New Point(178, 184), .Size = New Size(12, 20), .Text = "-"}
        Me.txtRKey03 = New TextBox With {.Name = "txtRKey03", .Location = New Point(192, 180), .Size = New Size(50, 22)}
        Me.Label60 = New Label With {.Name = "Label60", .Location = New Point(244, 184), .Size = New Size(12, 20), .Text = "-"}
        Me.txtRKey04 = New TextBox With {.Name = "txtRKey04", .Location = New Point(258, 180), .Size = New Size(90, 22)}
        Me.cmdRPaste = New Button With {.Name = "cmdRPaste", .Location = New Point(360, 178), .Size = New Size(80, 26), .Text = "Paste", .Visible = False}
        Me.lblTLSerial = New Label With {.Name = "lblTLSerial", .Location = New Point(10, 220), .AutoSize = True, .Text = "TL Serial #:", .Visible = False}
        Me.txtRTLSerial = New TextBox With {.Name = "txtRTLSerial", .Location = New Point(96, 216), .Size = New Size(150, 22), .Visible = False}
        Me.lblRDaysLeft = New Label With {.Name = "lblRDaysLeft", .Location = New Point(260, 220), .AutoSize = True, .Text = "Days Left:", .Visible = False}
        Me.txtRDaysLeft = New TextBox With {.Name = "txtRDaysLeft", .Location = New Point(340, 216), .Size = New Size(60, 22), .ReadOnly = True, .Visible = False}
        Me.cmdRApply = New Button With {.Name = "cmdRApply", .Location = New Point(340, 284), .Size = New Size(90, 28), .Text = "Apply"}
        Me.cmdRCancel = New Button With {.Name = "cmdRCancel", .Location = New Point(436, 284), .Size = New Size(90, 28), .Text = "Cancel"}
        Me.grpHaveKey.Controls.AddRange(New Control() {Me.grpRegisterLKeyInfo, Me.txtRKey01, Me.Label56, Me.txtRKey02, Me.Label58, Me.txtRKey03, Me.Label60, Me.txtRKey04, _
            Me.cmdRPaste, Me.lblTLSerial, Me.txtRTLSerial, Me.lblRDaysLeft, Me.txtRDaysLeft, Me.cmdRApply, Me.cmdRCancel})

        Me.ClientSize = New Size(560, 410)
        Me.Controls.AddRange(New Control() {Me.lbDragBar, Me.picLogoNew, Me.grpCurrentInfo, Me.grpRequestInfo, Me.grpHaveKey, Me.sbarStrip})
        Me.FormBorderStyle = FormBorderStyle.None
        Me.Name = "fRegisterSimple"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Software Registration"
    End Sub
End Class
