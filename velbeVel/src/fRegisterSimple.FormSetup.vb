' Collects a registration key, shows the current license, and can open a mail message for the
' registration form. Initialize stores the license object in oCurLicense and calls FillCurrentInfo
' to fill the labels. The four key boxes pass focus along as each reaches its fixed length. Once
' any text enters the last box, the middle box's trailing four characters choose which extra
' fields to show and what the status bar reports. On load the form gets a shape with rounded top
' corners, and only the current-info group stays on screen.
Imports CommonLibrary

Partial Public Class fRegisterSimple
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trims the first key part to six characters, uppercases it, and moves focus on, so a typed or
    ''' pasted key flows into the next box without the user tabbing.
    ''' </summary>
    Private Sub fnKey01(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRKey01.TextChanged
        If txtRKey01.Text.Length >= 6 Then
            txtRKey01.Text = txtRKey01.Text.Substring(0, 6).ToUpper
            txtRKey02.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The second part is cut at seven characters. The uppercasing matters because fnKey04 compares
    ''' its last four characters against uppercase codes.
    ''' </summary>
    Private Sub fnKey02(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRKey02.TextChanged
        If txtRKey02.Text.Length >= 7 Then
            txtRKey02.Text = txtRKey02.Text.Substring(0, 7).ToUpper
            txtRKey03.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The third part advances focus at four characters.
    ''' </summary>
    Private Sub fnKey03(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRKey03.TextChanged
        If txtRKey03.Text.Length >= 4 Then
            txtRKey03.Text = txtRKey03.Text.Substring(0, 4).ToUpper
            txtRKey04.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change to the last box, not only when it is full, so the license level appears
    ''' as soon as that box gets input. Any exception is swallowed, so a bad key never raises an
    ''' error here.
    ''' </summary>
    Private Sub fnKey04(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRKey04.TextChanged
        Try
            If txtRKey04.Text.Length >= 8 Then
                txtRKey04.Text = txtRKey04.Text.Substring(0, 8).ToUpper
            End If
            ' Substring(3) takes everything after the third character. For a full seven-character
            ' part such as "ABC30DW" that is "30DW", which selects TRIAL. With only five
            ' characters, the two-character remainder falls to Case Else.
            If txtRKey02.Text.Length > 4 Then
                Select Case txtRKey02.Text.Substring(3)
                    Case "00DW"
                        txtRTLSerial.Visible = False
                        lblTLSerial.Visible = False
                        txtRDaysLeft.Visible = False
                        lblRDaysLeft.Visible = False
                        cmdRApply.Focus()
                        sbarStatus.Text = "The new license level is: DEMO"
                    Case "30DW"
                        txtRTLSerial.Visible = False
                        lblTLSerial.Visible = False
                        txtRDaysLeft.Visible = True
                        lblRDaysLeft.Visible = True
                        cmdRApply.Focus()
                        sbarStatus.Text = "The new license level is: TRIAL (30 DAYS)"
                    Case "01DW"
                        txtRTLSerial.Visible = False
                        lblTLSerial.Visible = False
                        txtRDaysLeft.Visible = False
                        lblRDaysLeft.Visible = False
                        cmdRApply.Focus()
                        sbarStatus.Text = "The new license level is: PRO"
                    Case "PPDW"
                        txtRTLSerial.Visible = False
                        lblTLSerial.Visible = False
                        txtRDaysLeft.Visible = False
                        lblRDaysLeft.Visible = False
                        cmdRApply.Focus()
                        sbarStatus.Text = "The new license level is: PRO+"
                    ' This is the only case that shows the serial field and calls
                    ' CalculateDaysLeft, after making both fields visible.
                    Case "TLDW"
                        txtRTLSerial.Visible = True
                        lblTLSerial.Visible = True
                        txtRDaysLeft.Visible = True
                        lblRDaysLeft.Visible = True
                        CalculateDaysLeft()
                        cmdRApply.Focus()
                        sbarStatus.Text = "The new license level is: TIME LIMITED"
                    ' Unlike the known codes, an unknown code hides the extra fields but leaves
                    ' focus where it is.
                    Case Else
                        sbarStatus.Text = "The new license level is: N/A"
                        txtRTLSerial.Visible = False
                        lblTLSerial.Visible = False
                        txtRDaysLeft.Visible = False
                        lblRDaysLeft.Visible = False
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub fPSRegister_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
    End Sub

    ''' <summary>
    ''' The region has to be built from Width and Height, so it is made at load time, once the form
    ''' has its size.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' this code block will give our form rounded corners (like Safari 3)
            Dim intSize As Integer = 40

            ' With intSize 40, each corner arc sits in a 40 by 40 box, giving a radius of 20. The
            ' path goes across the top, then down the right edge, along the bottom, and closes
            ' back to the left. Only the top two corners are rounded; the bottom corners stay
            ' square.
            Dim path As New Drawing2D.GraphicsPath
            path.StartFigure()
            path.AddArc(New Rectangle(0, 0, intSize, intSize), 180, 90)
            path.AddLine(intSize \ 2, 0, Me.Width - intSize, 0)
            path.AddArc(New Rectangle(Me.Width - intSize, 0, intSize, intSize), -90, 90)
            path.AddLine(Me.Width, intSize \ 2, Me.Width, Me.Height)
            path.AddLine(Me.Width, Me.Height, 0, Me.Height)
            path.CloseFigure()
            ' The region is set first, and only then is the path disposed.
            Me.Region = New Region(path)
            path.Dispose()
            Me.BackColor = Color.WhiteSmoke

        Catch ex As Exception
        End Try
        Try

            ' The request and have-key groups are hidden by parking them at x = -20000, not by
            ' changing Visible. The current-info group is moved to (12, 47) in the visible area.
            grpRequestInfo.Left = -20000
            grpHaveKey.Left = -20000
            grpCurrentInfo.Top = 47
            grpCurrentInfo.Left = 12

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Only at 120 DPI, this shrinks fonts through the control tree by recursion: listed control
    ''' types lose one point and buttons lose two. Types are compared by exact type name, so a
    ''' subclass of a listed control is left alone unless listed itself.
    ''' </summary>
    Friend Sub AdjustFonts(ByVal oCtrl As System.Windows.Forms.Control)
        Try
            Using g As Graphics = Me.CreateGraphics
            If g.DpiX = 120 Then
                Dim oCur As New System.Windows.Forms.Label
                Dim oAdd As New System.Windows.Forms.CheckBox
                Dim oCmb As New System.Windows.Forms.ComboBox
                Dim oRad As New System.Windows.Forms.RadioButton
                Dim oBtn As New System.Windows.Forms.Button
                Dim oGrp As New System.Windows.Forms.GroupBox
                Dim oTxt As New System.Windows.Forms.TextBox
                Dim oRTxt As New System.Windows.Forms.RichTextBox
                Dim oLnk As New System.Windows.Forms.LinkLabel
                Dim oTTRT As New TransparentRichTextBox

                ' Each child is handled in its own Try, so one failing control does not stop the
                ' rest.
                For Each oLstCtrl As Control In oCtrl.Controls
                    Try
                        ' Controls whose name starts with "sbar" in any case are neither shrunk
                        ' nor searched for children. Those starting with "sbarstri" are handled
                        ' separately below.
                        If Not oLstCtrl.Name.ToLower.StartsWith("sbar") Then
                            If oLstCtrl.GetType.ToString = oCur.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oAdd.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oCmb.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oRad.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oGrp.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oTxt.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oRTxt.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oTTRT.GetType.ToString OrElse _
                               oLstCtrl.GetType.ToString = oLnk.GetType.ToString Then
                                oLstCtrl.Font = New Font(oLstCtrl.Font.Name, oLstCtrl.Font.Size - 1, oLstCtrl.Font.Style)
                            ElseIf oLstCtrl.GetType.ToString = oBtn.GetType.ToString Then
                                oLstCtrl.Font = New Font(oLstCtrl.Font.Name, oLstCtrl.Font.Size - 2, oLstCtrl.Font.Style)
                            End If
                            If oLstCtrl.HasChildren Then
                                Me.AdjustFonts(oLstCtrl)
                            End If
                        End If
                        If oLstCtrl.Name.ToLower.StartsWith("sbarstri") Then
                            Try
                                ' Each status label's own font drops one point. A non-label item
                                ' throws a cast error, which the surrounding Catch absorbs.
                                For Each oItem As ToolStripStatusLabel In DirectCast(oLstCtrl, StatusStrip).Items
                                    Try
                                        oItem.Font = New Font(oItem.Font.Name, oItem.Font.Size - 1, oItem.Font.Style)
                                    Catch ex2 As Exception
                                    End Try
                                Next

                            Catch ex As Exception
                            End Try
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
            End Using
        Catch ex As Exception
            ' Only errors outside the per-control handlers reach this point; they are shown in the
            ' status label.
            sbarExMsg.Text = ex.Message & " (464)"
        End Try
    End Sub

    ''' <summary>
    ''' On any failure the dialog result becomes Abort, which closes the form when it is shown
    ''' modally.
    ''' </summary>
    Friend Sub Initialize(ByRef oLicense As clsVelbeVel)
        Try
            oCurLicense = oLicense
            Call FillCurrentInfo()
        Catch ex As System.Exception

            Me.DialogResult = Windows.Forms.DialogResult.Abort

        End Try
    End Sub

    Public Function OpenEmail(ByVal EmailAddress As String, ByVal Subject As String, ByVal Body As String) As Boolean
        ''' <Summary>This method is used to fire up the system's default email application.
        ''' It builds the mailto command with all its variations  This method receives
        ''' the EmailAddress, the Body string and the subject.  It formats everything correctly.</Summary>
        Try
            Dim bolFlag As Boolean = True

            Dim emailstring As String = ""

            emailstring = EmailAddress
            ' An address without the mailto: prefix, in any case, has it added.
            If Not emailstring.ToLower.StartsWith("mailto:") Then emailstring = "mailto:" + emailstring

            If Subject <> "" Then
                emailstring = emailstring + "?subject=" + Subject
            End If
            If Body <> "" Then
                emailstring += CStr(IIf(Subject = "", "?", "&"))
                emailstring = emailstring + "body=" + Body
            End If

            Try
                ' False is returned only if ShellOpen or the building above throws. The advice box
                ' appears after every call that does not throw.
                Dim p As Process = ShellOpen(emailstring)
                MsgBox("If your default email application will not start, please use the 'REGISTER BY PHONE' option.", MsgBoxStyle.OkOnly)
            Catch
                bolFlag = False
            End Try
            Return bolFlag
        Catch ex As System.Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Every optional label is hidden first, so nothing from an earlier license stays visible. Each
    ''' license type then shows only its own rows.
    ''' </summary>
    Private Sub FillCurrentInfo()
        Try
            sbarExMsg.Text = ""
            lblTL01.Visible = False
            lblTL02.Visible = False
            lblVMWare01.Visible = False
            lblVMWare02.Visible = False
            lblExpire01.Visible = False
            lblExpire02.Visible = False

            ' An empty field shows "N/A". User and email are checked after trimming, so
            ' whitespace-only values also show "N/A"; the other fields are checked untrimmed.
            lblCompany.Text = IIf(oCurLicense.LicenseInfo.CompanyName.Length > 0, oCurLicense.LicenseInfo.CompanyName, "N/A").ToString
            lblUserName.Text = IIf(oCurLicense.LicenseInfo.User.Trim.Length > 0, oCurLicense.LicenseInfo.User, "N/A").ToString
            lblUserEMail.Text = IIf(oCurLicense.LicenseInfo.EMail.Trim.Length > 0, oCurLicense.LicenseInfo.EMail, "N/A").ToString
            lblWorkstation.Text = IIf(oCurLicense.LicenseInfo.WStationID.Length > 0, oCurLicense.LicenseInfo.WStationID, "N/A").ToString
            lblSerialNo.Text = IIf(oCurLicense.LicenseInfo.SerialNO.Length > 0, oCurLicense.LicenseInfo.SerialNO, "N/A").ToString
            lblLicenseKey.Text = IIf(oCurLicense.LicenseInfo.LKey.Length > 0, oCurLicense.LicenseInfo.LKey, "N/A").ToString
            lblAppName.Text = oCurLicense.ApplicationName
            Select Case oCurLicense.LicenseType
                Case LicenseType.DEMO
                    lblLicenseLevel.Text = "DEMO"
                Case LicenseType.TRIAL
                    lblLicenseLevel.Text = "TRIAL"
                    lblExpire01.Visible = True
                    lblExpire02.Text = oCurLicense.DaysLeft.ToString
                    lblExpire02.Visible = True
                Case LicenseType.TIMELIMITED
                    lblLicenseLevel.Text = "Time Limited"
                    lblTL01.Visible = True
                    lblTL02.Visible = True
                    lblTL02.Text = oCurLicense.LicenseInfo.TLSerialNO
                    lblExpire01.Visible = True
                    lblExpire02.Text = oCurLicense.DaysLeft.ToString
                    lblExpire02.Visible = True
                Case LicenseType.PRO
                    lblLicenseLevel.Text = "PRO"
                Case LicenseType.PROPLUS
                    lblLicenseLevel.Text = "PRO+"
                ' An unlisted license type leaves the level label with whatever text it had
                ' before.
                Case Else

            End Select

        Catch ex As Exception
            ' A failure partway through leaves the labels filled so far and shows the exception
            ' message.
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Both close buttons set Cancel, which ends a modal showing of the form.
    ''' </summary>
    Private Sub fnClose(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTClose.Click, cmdClose01.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
