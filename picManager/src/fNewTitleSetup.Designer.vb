<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fNewTitleSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lbSetTitle = New System.Windows.Forms.Label()
        Me.txTitleBase = New System.Windows.Forms.TextBox()
        Me.chkFullDate = New System.Windows.Forms.CheckBox()
        Me.chkMonth = New System.Windows.Forms.CheckBox()
        Me.chkDay = New System.Windows.Forms.CheckBox()
        Me.chkYear = New System.Windows.Forms.CheckBox()
        Me.chkPicNumber = New System.Windows.Forms.CheckBox()
        Me.lbSample = New System.Windows.Forms.Label()
        Me.picOverwriteCurrent = New System.Windows.Forms.PictureBox()
        Me.lbOverwriteCurrent = New System.Windows.Forms.Label()
        Me.picOK = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOverwriteCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(2, 3)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(380, 29)
        Me.lbDragBar.TabIndex = 0
        Me.lbDragBar.Text = "Photo Title Setup"
        Me.lbDragBar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picClose
        '
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.ExitSquare50
        Me.picClose.Location = New System.Drawing.Point(386, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(23, 23)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 1
        Me.picClose.TabStop = False
        '
        'lbSetTitle
        '
        Me.lbSetTitle.BackColor = System.Drawing.Color.Transparent
        Me.lbSetTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSetTitle.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSetTitle.Location = New System.Drawing.Point(20, 50)
        Me.lbSetTitle.Name = "lbSetTitle"
        Me.lbSetTitle.Size = New System.Drawing.Size(50, 17)
        Me.lbSetTitle.TabIndex = 2
        Me.lbSetTitle.Text = "Title:"
        Me.lbSetTitle.Visible = False
        '
        'txTitleBase
        '
        Me.txTitleBase.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTitleBase.Location = New System.Drawing.Point(75, 47)
        Me.txTitleBase.Name = "txTitleBase"
        Me.txTitleBase.Size = New System.Drawing.Size(325, 23)
        Me.txTitleBase.TabIndex = 3
        '
        'chkFullDate
        '
        Me.chkFullDate.BackColor = System.Drawing.Color.Transparent
        Me.chkFullDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFullDate.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkFullDate.Location = New System.Drawing.Point(20, 80)
        Me.chkFullDate.Name = "chkFullDate"
        Me.chkFullDate.Size = New System.Drawing.Size(90, 21)
        Me.chkFullDate.TabIndex = 4
        Me.chkFullDate.Text = "Full date"
        Me.chkFullDate.UseVisualStyleBackColor = False
        '
        'chkMonth
        '
        Me.chkMonth.BackColor = System.Drawing.Color.Transparent
        Me.chkMonth.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMonth.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkMonth.Location = New System.Drawing.Point(115, 80)
        Me.chkMonth.Name = "chkMonth"
        Me.chkMonth.Size = New System.Drawing.Size(70, 21)
        Me.chkMonth.TabIndex = 5
        Me.chkMonth.Text = "Month"
        Me.chkMonth.UseVisualStyleBackColor = False
        '
        'chkDay
        '
        Me.chkDay.BackColor = System.Drawing.Color.Transparent
        Me.chkDay.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDay.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkDay.Location = New System.Drawing.Point(190, 80)
        Me.chkDay.Name = "chkDay"
        Me.chkDay.Size = New System.Drawing.Size(60, 21)
        Me.chkDay.TabIndex = 6
        Me.chkDay.Text = "Day"
        Me.chkDay.UseVisualStyleBackColor = False
        '
        'chkYear
        '
        Me.chkYear.BackColor = System.Drawing.Color.Transparent
        Me.chkYear.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYear.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkYear.Location = New System.Drawing.Point(255, 80)
        Me.chkYear.Name = "chkYear"
        Me.chkYear.Size = New System.Drawing.Size(60, 21)
        Me.chkYear.TabIndex = 7
        Me.chkYear.Text = "Year"
        Me.chkYear.UseVisualStyleBackColor = False
        '
        'chkPicNumber
        '
        Me.chkPicNumber.BackColor = System.Drawing.Color.Transparent
        Me.chkPicNumber.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPicNumber.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.chkPicNumber.Location = New System.Drawing.Point(20, 106)
        Me.chkPicNumber.Name = "chkPicNumber"
        Me.chkPicNumber.Size = New System.Drawing.Size(150, 21)
        Me.chkPicNumber.TabIndex = 8
        Me.chkPicNumber.Text = "Picture number"
        Me.chkPicNumber.UseVisualStyleBackColor = False
        '
        'lbSample
        '
        Me.lbSample.AutoEllipsis = True
        Me.lbSample.BackColor = System.Drawing.Color.Transparent
        Me.lbSample.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSample.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbSample.Location = New System.Drawing.Point(20, 138)
        Me.lbSample.Name = "lbSample"
        Me.lbSample.Size = New System.Drawing.Size(380, 17)
        Me.lbSample.TabIndex = 9
        Me.lbSample.Text = ""
        '
        'picOverwriteCurrent
        '
        Me.picOverwriteCurrent.BackColor = System.Drawing.Color.Transparent
        Me.picOverwriteCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOverwriteCurrent.Image = My.Resources.Resources.chkBox18UnCheck
        Me.picOverwriteCurrent.Location = New System.Drawing.Point(20, 170)
        Me.picOverwriteCurrent.Name = "picOverwriteCurrent"
        Me.picOverwriteCurrent.Size = New System.Drawing.Size(18, 18)
        Me.picOverwriteCurrent.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOverwriteCurrent.TabIndex = 10
        Me.picOverwriteCurrent.TabStop = False
        Me.picOverwriteCurrent.Visible = False
        '
        'lbOverwriteCurrent
        '
        Me.lbOverwriteCurrent.BackColor = System.Drawing.Color.Transparent
        Me.lbOverwriteCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbOverwriteCurrent.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbOverwriteCurrent.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbOverwriteCurrent.Location = New System.Drawing.Point(42, 171)
        Me.lbOverwriteCurrent.Name = "lbOverwriteCurrent"
        Me.lbOverwriteCurrent.Size = New System.Drawing.Size(220, 17)
        Me.lbOverwriteCurrent.TabIndex = 11
        Me.lbOverwriteCurrent.Text = "Overwrite the current title"
        Me.lbOverwriteCurrent.Visible = False
        '
        'picOK
        '
        Me.picOK.BackColor = System.Drawing.Color.Transparent
        Me.picOK.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picOK.Location = New System.Drawing.Point(344, 198)
        Me.picOK.Name = "picOK"
        Me.picOK.Size = New System.Drawing.Size(30, 30)
        Me.picOK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOK.TabIndex = 12
        Me.picOK.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(380, 198)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 13
        Me.picCancel.TabStop = False
        '
        'fNewTitleSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.titleBack
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(420, 240)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picOK)
        Me.Controls.Add(Me.lbOverwriteCurrent)
        Me.Controls.Add(Me.picOverwriteCurrent)
        Me.Controls.Add(Me.lbSample)
        Me.Controls.Add(Me.chkPicNumber)
        Me.Controls.Add(Me.chkYear)
        Me.Controls.Add(Me.chkDay)
        Me.Controls.Add(Me.chkMonth)
        Me.Controls.Add(Me.chkFullDate)
        Me.Controls.Add(Me.txTitleBase)
        Me.Controls.Add(Me.lbSetTitle)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fNewTitleSetup"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fNewTitleSetup"
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOverwriteCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbSetTitle As System.Windows.Forms.Label
    Friend WithEvents txTitleBase As System.Windows.Forms.TextBox
    Friend WithEvents chkFullDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonth As System.Windows.Forms.CheckBox
    Friend WithEvents chkDay As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear As System.Windows.Forms.CheckBox
    Friend WithEvents chkPicNumber As System.Windows.Forms.CheckBox
    Friend WithEvents lbSample As System.Windows.Forms.Label
    Friend WithEvents picOverwriteCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents lbOverwriteCurrent As System.Windows.Forms.Label
    Friend WithEvents picOK As System.Windows.Forms.PictureBox
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
End Class
