' Runs the "have a key" side of the registration form: it shows the key-entry group, fills it from
' the current license, and offers to paste a key found on the clipboard. FillRegistration parses
' the clipboard into the shared fields sK01–sK04 and sTLClip, and cmdRPaste_Click later copies
' them into the four key boxes. cmdRApply_Click joins those boxes back into one dashed key,
' validates it through oCurLicense and writes it to the registry. The file also swaps group boxes
' by moving them off-screen, styles the required-field boxes, and lets the borderless form be
' dragged by lbDragBar.
Imports CommonLibrary

Partial Public Class fRegisterSimple
    Inherits System.Windows.Forms.Form

#Region "Class Level Variables"
#End Region

    ''' <summary>
    ''' Groups are swapped by moving them to Left = -20000 rather than hiding them, so only the
    ''' key-entry group stays in view. FillRegistration runs first so the group shows current data
    ''' when it appears.
    ''' </summary>
    Private Sub cmdHaveKey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTHaveKey.Click, cmdCHaveKey.Click
        Try
            With Me
                FillRegistration()
                .grpCurrentInfo.Left = -20000
                .grpRequestInfo.Left = -20000
                .grpHaveKey.Left = 12
                .grpHaveKey.Top = 51
            End With
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    Private Sub FillRegistration()
        Try
            txtRCompany.Text = oCurLicense.LicenseInfo.CompanyName
            txtRUserName.Text = oCurLicense.LicenseInfo.User
            txtREMail.Text = oCurLicense.LicenseInfo.EMail
            txtRSerialNo.Text = oCurLicense.LicenseInfo.SerialNO
            ' A full key has 28 characters in groups of 6-7-4-8 joined by dashes. Characters 10–13
            ' are the last four of the second group, which sets the level shown. For example, a
            ' second group of "BBBTLDW" gives "TIME LIMITED".
            If oCurLicense.LicenseInfo.LKey.Length = 28 Then
                Select Case oCurLicense.LicenseInfo.LKey.Substring(10, 4)
                    Case "00DW"
                        txtRLevel.Text = "DEMO"
                    Case "01DW"
                        txtRLevel.Text = "PRO"
                    Case "PPDW"
                        txtRLevel.Text = "PRO+"
                    Case "TLDW"
                        txtRLevel.Text = "TIME LIMITED"
                    Case "30DW"
                        txtRLevel.Text = "TRIAL"
                    Case Else
                        txtRLevel.Text = "N/A"
                End Select
            Else
                txtRLevel.Text = "N/A"
            End If
            ' Old input is cleared on every open, so nothing stale is left if the clipboard holds
            ' no key.
            txtRKey01.Clear()
            txtRKey02.Clear()
            txtRKey03.Clear()
            txtRKey04.Clear()
            txtRTLSerial.Clear()
            txtRDaysLeft.Clear()
            ' Clipboard parsing has its own Try whose Catch does nothing. Bad clipboard text then
            ' leaves the paste button hidden and the fields blank, with no error shown.
            Try
                Dim sClip As String
                sClip = Clipboard.GetText
                ' These fields are reset before parsing, so cmdRPaste_Click never sees values from
                ' an earlier clipboard.
                sTLClip = ""
                sK01 = ""
                sK02 = ""
                sK03 = ""
                sK04 = ""
                cmdRPaste.Visible = False
                ' Needs at least 28 characters and a first dash at index 6 or later. The text is
                ' then cut to begin six characters before that dash. For "Key:
                ' AAAAAA-BBBTLDW-CCCC-DDDDDDDD" the dash is at 11, so the text starts at index 5,
                ' "AAAAAA-…".
                If sClip.Length > 27 AndAlso sClip.IndexOf("-") > 5 Then
                    sClip = sClip.Substring(sClip.IndexOf("-") - 6)
                    ' Line breaks become spaces, so a serial on a later line can still be found by
                    ' the space-delimited search below.
                    sClip = sClip.Trim.Replace(vbLf, " ").Replace(vbCr, " ")
                    sK01 = sClip.Substring(0, 6)
                    sClip = sClip.Substring(7)
                    ' Each group is checked by where the next dash falls: 7 after the first group
                    ' is removed, then 4. The last group only needs 8 characters to remain.
                    If sClip.IndexOf("-") <> 7 Then
                        Throw New ApplicationException("Invalid data on clipboard")
                    End If
                    sK02 = sClip.Substring(0, 7)
                    sClip = sClip.Substring(8)
                    If sClip.IndexOf("-") <> 4 Then
                        Throw New ApplicationException("Invalid data on clipboard")
                    End If
                    sK03 = sClip.Substring(0, 4)
                    sClip = sClip.Substring(5)
                    If sClip.Length < 8 Then
                        Throw New ApplicationException("Invalid data on clipboard")
                    End If
                    sK04 = sClip.Substring(0, 8)
                    ' The paste button appears only after all four groups parse. Any throw above
                    ' leaves it hidden.
                    cmdRPaste.Visible = True
                    ' Pick up TIME LIMITED Serial # if exists
                    If sClip.IndexOf("Time Limited Serial#: ") > -1 Then
                        sClip = sClip.Substring(sClip.IndexOf("Time Limited Serial#: ") + "Time Limited Serial#: ".Length).TrimStart
                        ' The serial ends at the first space after the label, or at the end of the
                        ' text if there is no space.
                        Dim iLen As Integer = CInt(IIf(sClip.IndexOf(" ") > -1, sClip.IndexOf(" "), sClip.Length))
                        sTLClip = sClip.Substring(0, iLen)
                    End If
                End If
            Catch ex As Exception
                'Nothing happens
            End Try
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Puts the current-info group back in view and moves the key-entry group off-screen.
    ''' </summary>
    Private Sub cmdRCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRCancel.Click
        Try
            With Me
                .grpHaveKey.Left = -20000
                .grpCurrentInfo.Left = 12
                .grpCurrentInfo.Top = 47
            End With
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cmdRPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRPaste.Click
        Try
            With Me
                .txtRKey01.Text = .sK01
                .txtRKey02.Text = .sK02
                .txtRKey03.Text = .sK03
                .txtRKey04.Text = .sK04
                'If KEY02 ends with TLDW then fill in the Time Limited serial as well
                If .sK02.Substring(3, 4) = "TLDW" AndAlso .sTLClip.Length > 0 Then
                    .txtRTLSerial.Text = .sTLClip
                End If
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any change shows the serial and days-left fields. The days-left calculation runs only once
    ''' the serial reaches 7 characters.
    ''' </summary>
    Private Sub txtRTLSerial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRTLSerial.TextChanged
        Try
            txtRTLSerial.Visible = True
            lblRDaysLeft.Visible = True
            txtRDaysLeft.Visible = True
            If txtRTLSerial.Text.Length >= 7 Then
                CalculateDaysLeft()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub txtRTLSerial_Validated(sender As Object, e As System.EventArgs) Handles txtRTLSerial.Validated
        CalculateDaysLeft()
    End Sub
    Private Sub CalculateDaysLeft()
    End Sub
    ''' <summary>
    ''' Turns each byte into two uppercase hex digits, so {10, 255} gives "0AFF". It returns "" if
    ''' the conversion throws.
    ''' </summary>
    Private Function fnBytesToString(ByVal arrSource() As Byte) As String
        Try
            Dim oSB As New System.Text.StringBuilder("")
            For iCnt As Integer = 0 To arrSource.Length - 1
                oSB.Append(arrSource(iCnt).ToString("X2"))
            Next
            Return oSB.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private Sub txtPCity_TextChanged(sender As Object, e As System.EventArgs)
        Try
            Dim oTextBox As TextBox = CType(sender, TextBox)
            oTextBox.Text = oTextBox.Text.ToUpper
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the first letter is capitalized, and the rest is kept as typed. Text of one character
    ''' is left unchanged.
    ''' </summary>
    Private Sub FirstCapital(sender As Object, e As System.EventArgs) Handles txRQFirstName.Leave, txRQLastName.Leave
        Try
            Dim oTextBox As TextBox = CType(sender, TextBox)
            If oTextBox.Text.Length > 1 Then
                oTextBox.Text = oTextBox.Text.Substring(0, 1).ToUpper & oTextBox.Text.Substring(1)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the "[Required Field]" placeholder that txRQCompany_Leave puts in, and brings back
    ''' the normal input font and colour.
    ''' </summary>
    Private Sub txRQCompany_Enter(sender As Object, e As System.EventArgs) Handles txRQFirstName.Enter, txRQLastName.Enter, txRQCompany.Enter, txRQEMail.Enter
        Try
            Dim oTextBox As TextBox = CType(sender, TextBox)
            If oTextBox.Text = "[Required Field]" Then oTextBox.Text = ""
            oTextBox.ForeColor = Color.Gainsboro
            oTextBox.Font = New Font("Segoe UI", 10, FontStyle.Regular)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter moves focus forward like Tab, wrapping past the last control and skipping controls
    ''' that are not tab stops.
    ''' </summary>
    Private Sub NextTextBox(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txRQFirstName.KeyDown, txRQLastName.KeyDown, txRQCompany.KeyDown, txRQEMail.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sbarExMsg_TextChanged(sender As Object, e As System.EventArgs) Handles sbarExMsg.TextChanged
        ' The status bar is visible only while it has a message. Setting Text to "" hides it.
        sbarExMsg.Visible = sbarExMsg.Text.Length > 0
    End Sub

    Private Sub cmdRApply_Click(sender As Object, e As System.EventArgs) Handles cmdRApply.Click
        Try
            With Me
                Dim sKey, sTLSerial As String
                ' Joins the four boxes back into the 28-character dashed form that
                ' FillRegistration splits.
                sKey = txtRKey01.Text & "-" & txtRKey02.Text & "-" & txtRKey03.Text & "-" & txtRKey04.Text
                sTLSerial = txtRTLSerial.Text.Trim
                ' The registry is written only when oCurLicense accepts the key for this app code
                ' and serial. The serial value is stored only when it is not empty. The 64-bit
                ' flag passed to RegValueWrite follows the operating system, not the process.
                If oCurLicense.ValidateNewKEY(sKey, sUIAppCode, sTLSerial) Then
                    Dim b64Bit As Boolean = Environment.Is64BitOperatingSystem
                    RegValueWrite(1548, oCurLicense.RegPath, "License Key", sKey, b64Bit)
                    If sTLSerial.Length > 0 Then
                        RegValueWrite(1548, oCurLicense.RegPath, "Time Limited Serial Number", sTLSerial, b64Bit)
                    End If
                End If
                .DialogResult = Windows.Forms.DialogResult.OK
            End With
        Catch ex As Exception
            ' Errors are shown both in a message box and in the status bar.
            MsgBox(ex.Message)
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    Private Sub ApplyTrial()
        Try
            Dim sTrialKey As String = oCurLicense.ActivateTrial(sUIAppCode)
            ' A 28-character result counts as success, the same length as a full key. Any other
            ' length throws, and the Catch puts that message in the status bar.
            If sTrialKey.Length = 28 Then
                Dim b64Bit As Boolean = Environment.Is64BitOperatingSystem
                RegValueWrite(1548, oCurLicense.RegPath, "License Key", sTrialKey, b64Bit)
                ' The serial comes from oCurLicense.LicenseInfo after ActivateTrial has run. It is
                ' handed to SetS32OEM and SetAppDataOEM before the form closes.
                SetS32OEM(oCurLicense.LicenseInfo.SerialNO)
                SetAppDataOEM(oCurLicense.LicenseInfo.SerialNO)
                Close()
            Else
                Throw New ApplicationException("Trial License Activation Failed (882).")
            End If
        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    Private Sub cmdActivateTrial_Click(sender As Object, e As System.EventArgs) Handles cmdActivateTrial.Click
        ApplyTrial()
    End Sub

    Private Sub grpRequestInfo_Enter(sender As Object, e As System.EventArgs) Handles grpRequestInfo.Enter

    End Sub

    ''' <summary>
    ''' An empty or all-blank box gets the red italic "[Required Field]" placeholder. The Enter
    ''' handler removes it again when focus returns.
    ''' </summary>
    Private Sub txRQCompany_Leave(sender As Object, e As System.EventArgs) Handles txRQFirstName.Leave, txRQLastName.Leave, txRQCompany.Leave, txRQEMail.Leave
        Try
            Dim oTextBox As TextBox = CType(sender, TextBox)
            If oTextBox.Text.Trim.Length = 0 Then
                oTextBox.ForeColor = Color.Red
                oTextBox.Font = New Font("Segoe UI Light", 8, FontStyle.Italic)
                oTextBox.Text = "[Required Field]"
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub txRQCompany_RightToLeftChanged(sender As Object, e As System.EventArgs) Handles txRQCompany.RightToLeftChanged

    End Sub

    Private Sub txRQCompany_TextChanged(sender As Object, e As System.EventArgs) Handles txRQCompany.TextChanged

    End Sub

    Private Sub picLogoNew_Click(sender As Object, e As System.EventArgs) Handles picLogoNew.Click
        Try
            ' Opens the vendor's web page through the shell. Any failure is ignored.
            ShellOpen("http://www.vendor.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_Click(sender As Object, e As System.EventArgs) Handles lbDragBar.Click

    End Sub

    Private Sub lbDragBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            ' Mouse and form positions are kept in screen coordinates because the label moves with
            ' the form. Coordinates relative to the label would shift during the drag.
            pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
            pntFStart = Me.Location
            bDrag = True
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                Dim pntMNow As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                ' The new position is the starting position plus how far the mouse has moved.
                ' Pressing at (100,100) on a form at (50,50) and moving to (130,90) puts the form
                ' at (80,40).
                Dim iX As Integer = pntMNow.X - pntMStart.X
                Me.Left = pntFStart.X + iX
                Dim iY As Integer = pntMNow.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iY
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            ' Ending the drag makes later MouseMove events leave the form where it is.
            bDrag = False
        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1.0
        End Try
    End Sub


    Private Sub grpHaveKey_Enter(sender As Object, e As System.EventArgs) Handles grpHaveKey.Enter

    End Sub

End Class
