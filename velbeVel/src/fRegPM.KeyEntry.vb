' Runs the fRegPM license registration dialog, which has three panels: current license details, a
' new request form and key entry. Buttons show one panel at a time. Every picture-box button
' shares the enter, leave, down and click handlers, which choose hover, pressed or normal images
' by control name; the click handler then dispatches to the panel or action routines. Initialize
' must run first to store oCurLicense, which FillCurrentInfo, LoadRequest and RegisterKey read.
' Key entry parses the clipboard into cached parts sK01 to sK04 and sTLClip on focus, PopulateKey
' copies them into the text boxes, and RegisterKey validates the joined key and writes it to the
' registry.
Imports CommonLibrary.modCommon
Imports RegHelper.modRegFunctions

Partial Public Class fRegPM
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Shows the hover image of the button the pointer entered, matched by Name against the designer
  ''' controls; a sender that is not a PictureBox fails the cast, the exception is swallowed and
  ''' nothing changes.
  ''' </summary>
  Private Sub currInfoButton_MouseEnter(sender As Object, e As EventArgs) _
      Handles picCI_Exit.MouseEnter, picCI_NewRequest.MouseEnter, picCI_Unlock.MouseEnter, _
        picKeyApply.MouseEnter, picKeyGoBack.MouseEnter, picKeyReset.MouseEnter, _
        picKeyPaste.MouseEnter, picREmail.MouseEnter, picRPhone.MouseEnter, _
        picRCancel.MouseEnter, picRBack.MouseEnter, picRGotKey.MouseEnter

    Try
      Dim oPic As PictureBox = CType(sender, System.Windows.Forms.PictureBox)

      Select Case oPic.Name
        Case picCI_Exit.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MOver
        Case picCI_NewRequest.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Case picCI_Unlock.Name
          oPic.Image = My.Resources.btnUnlock30_MOver

        Case picKeyApply.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Case picKeyGoBack.Name
          oPic.Image = My.Resources.btnGoBack30_MOver
        Case picKeyPaste.Name
          oPic.Image = My.Resources.btnClipboard40_MOver
        Case picKeyReset.Name
          oPic.Image = My.Resources.btnRecycle30_MOver

        Case picRBack.Name
          oPic.Image = My.Resources.btnGoBack30_MOver
        Case picRCancel.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MOver
        Case picREmail.Name
          oPic.Image = My.Resources.btnMail35_MOver
        Case picRGotKey.Name
          oPic.Image = My.Resources.btnUnlock30_MOver
        Case picRPhone.Name
          oPic.Image = My.Resources.btnPhone35_MOver
      End Select
    Catch ex As Exception

    End Try

  End Sub

  ''' <summary>
  ''' Restores the normal image on leave; with MouseEnter and MouseDown each button cycles through
  ''' the plain, _MOver and _MClick variants of one resource.
  ''' </summary>
  Private Sub currInfoButton_MouseLeave(sender As Object, e As EventArgs) _
      Handles picCI_Exit.MouseLeave, picCI_NewRequest.MouseLeave, picCI_Unlock.MouseLeave, _
        picKeyApply.MouseLeave, picKeyGoBack.MouseLeave, picKeyReset.MouseLeave, _
        picKeyPaste.MouseLeave, picREmail.MouseLeave, picRPhone.MouseLeave, _
        picRCancel.MouseLeave, picRBack.MouseLeave, picRGotKey.MouseLeave

    Try
      Dim oPic As PictureBox = CType(sender, System.Windows.Forms.PictureBox)

      Select Case oPic.Name
        Case picCI_Exit.Name
          oPic.Image = My.Resources.btnCancel_XRed30
        Case picCI_NewRequest.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30
        Case picCI_Unlock.Name
          oPic.Image = My.Resources.btnUnlock30

        Case picKeyApply.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30
        Case picKeyGoBack.Name
          oPic.Image = My.Resources.btnGoBack30
        Case picKeyPaste.Name
          oPic.Image = My.Resources.btnClipboard40
        Case picKeyReset.Name
          oPic.Image = My.Resources.btnRecycle30

        Case picRBack.Name
          oPic.Image = My.Resources.btnGoBack30
        Case picRCancel.Name
          oPic.Image = My.Resources.btnCancel_XRed30
        Case picREmail.Name
          oPic.Image = My.Resources.btnMail35
        Case picRGotKey.Name
          oPic.Image = My.Resources.btnUnlock30
        Case picRPhone.Name
          oPic.Image = My.Resources.btnPhone35

      End Select
    Catch ex As Exception

    End Try

  End Sub

  ''' <summary>
  ''' Copies the parts cached by GetKeyFromClipboard into the key boxes; after a failed parse they
  ''' are empty strings and the boxes are cleared.
  ''' </summary>
  Private Sub PopulateKey()
    Try
      txRKey01.Text = sK01
      txRKey02.Text = sK02
      txRKey03.Text = sK03
      txRKey04.Text = sK04
      txRTLSerial.Text = sTLClip

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Shows the pressed image while the button is held; Click then swaps it for the hover image
  ''' because the pointer is still over the control.
  ''' </summary>
  Private Sub currInfoButton_MouseDown(sender As Object, e As EventArgs) _
      Handles picCI_Exit.MouseDown, picCI_NewRequest.MouseDown, picCI_Unlock.MouseDown, _
        picKeyApply.MouseDown, picKeyGoBack.MouseDown, picKeyReset.MouseDown, _
        picKeyPaste.MouseDown, picREmail.MouseDown, picRPhone.MouseDown, _
        picRCancel.MouseDown, picRBack.MouseDown, picRGotKey.MouseDown

    Try
      Dim oPic As PictureBox = CType(sender, System.Windows.Forms.PictureBox)

      Select Case oPic.Name
        Case picCI_Exit.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MClick
        Case picCI_NewRequest.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Case picCI_Unlock.Name
          oPic.Image = My.Resources.btnUnlock30_MClick

        Case picKeyApply.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Case picKeyGoBack.Name
          oPic.Image = My.Resources.btnGoBack30_MClick
        Case picKeyPaste.Name
          oPic.Image = My.Resources.btnClipboard40_MClick
        Case picKeyReset.Name
          oPic.Image = My.Resources.btnRecycle30_MClick

        Case picRBack.Name
          oPic.Image = My.Resources.btnGoBack30_MClick
        Case picRCancel.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MClick
        Case picREmail.Name
          oPic.Image = My.Resources.btnMail35_MClick
        Case picRGotKey.Name
          oPic.Image = My.Resources.btnUnlock30_MClick
        Case picRPhone.Name
          oPic.Image = My.Resources.btnPhone35_MClick

      End Select
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Each branch first sets the hover image, undoing the pressed image, then runs its action; exit
  ''' and cancel set DialogResult, which closes the form when shown modally.
  ''' </summary>
  Private Sub currInfoButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
      Handles picCI_NewRequest.Click, picCI_Exit.Click, picCI_Unlock.Click, _
        picKeyPaste.Click, picKeyReset.Click, picKeyGoBack.Click, picKeyApply.Click, _
        picREmail.Click, picRPhone.Click, picRCancel.Click, picRBack.Click, picRGotKey.Click
    Try
      Dim oPic As PictureBox = CType(sender, System.Windows.Forms.PictureBox)

      Select Case oPic.Name
        Case picCI_Exit.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MOver
          Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Case picCI_NewRequest.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MOver
          LoadRequest()

        Case picCI_Unlock.Name
          oPic.Image = My.Resources.btnUnlock30_MOver
          GotKey()

        Case picKeyApply.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MOver
          RegisterKey()
        Case picKeyGoBack.Name
          oPic.Image = My.Resources.btnGoBack30_MOver
          RegisterGoBack()
        Case picKeyPaste.Name
          oPic.Image = My.Resources.btnClipboard40_MOver
          ' GetKeyFromClipboard disables picKeyPaste unless a full key was parsed, and a disabled
          ' control raises no Click, so this only runs with sK04 filled.
          PopulateKey()
        Case picKeyReset.Name
          oPic.Image = My.Resources.btnRecycle30_MOver

        Case picRBack.Name
          oPic.Image = My.Resources.btnGoBack30_MOver
          RegisterGoBack()

        Case picRCancel.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MOver
          Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Case picREmail.Name
          oPic.Image = My.Resources.btnMail35_MOver
          fnCreateEMail()

        Case picRGotKey.Name
          oPic.Image = My.Resources.btnUnlock30_MOver
          GotKey()
        Case picRPhone.Name
          oPic.Image = My.Resources.btnPhone35_MOver
          PhoneRegistration()

      End Select
    Catch ex As Exception

    End Try
  End Sub

  Private Sub RegisterKey()
    Try
      ' Joins the boxes in the layout GetKeyFromClipboard splits, e.g. ABCDEF, GHIJKLM, NOPQ and
      ' RSTUVWXY give ABCDEF-GHIJKLM-NOPQ-RSTUVWXY.
      Dim sKey As String = txRKey01.Text & "-" & txRKey02.Text & "-" & txRKey03.Text & "-" & txRKey04.Text
      Dim sTLS As String = txRTLSerial.Text.Trim

      ' Registry writes happen only when oCurLicense accepts the key for sUIAppCode and the
      ' time-limited serial.
      If oCurLicense.ValidateNewKEY(sKey, sUIAppCode, sTLS) Then
        ' The registry view passed to RegValueWrite follows the operating system's bitness, not
        ' the process's.
        Dim reg64bit As Boolean = System.Environment.Is64BitOperatingSystem
        RegValueWrite(RegistryHives.HKEY_LOCAL_MACHINE, oCurLicense.RegPath, "License Key", sKey, reg64bit)
        ' The serial value is written only when one was entered.
        If sTLS.Length > 0 Then
          RegValueWrite(RegistryHives.HKEY_LOCAL_MACHINE, oCurLicense.RegPath, "Time Limited Serial Number", sTLS, reg64bit)
        End If

      End If

      ' An exception skips this and goes to the handler, which keeps the form open and shows the
      ' message in a box and the status bar.
      Me.DialogResult = Windows.Forms.DialogResult.OK

    Catch ex As Exception
      MsgBox(ex.Message)
      sbarExMsg.Text = ex.Message
    End Try

  End Sub

  Private Sub GotKey()
    Try
      ' Refreshes every label from oCurLicense, including the lbR labels on the key panel, before
      ' that panel is shown.
      Call FillCurrentInfo()

      panCurrent.Visible = False
      panRequest.Visible = False
      panGotKey.Visible = True
      ' Focusing the first key box raises its GotFocus, which reparses the clipboard and updates
      ' the paste button.
      txRKey01.Focus()

    Catch ex As Exception

    End Try
  End Sub

  Private Sub RegisterGoBack()
    Try
      ' Used from both the request and key panels to return to the current-info panel.
      panRequest.Visible = False
      panGotKey.Visible = False
      panCurrent.Visible = True

    Catch ex As Exception

    End Try

  End Sub

  Private Sub LoadRequest()

    Try
      panCurrent.Visible = False

      ' Only non-empty license fields are copied, so text already typed in the request boxes is
      ' not replaced with blanks.
      With oCurLicense.LicenseInfo
        If .CompanyName.Length > 0 Then txRCompany.Text = .CompanyName
        If .FirstName.Length > 0 Then txRFName.Text = .FirstName
        If .LastName.Length > 0 Then txRLName.Text = .LastName
        If .EMail.Length > 0 Then txREmail.Text = .EMail

      End With

      panRequest.Visible = True
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Same image mapping as the EventArgs MouseDown handler but with no Handles clause, so it runs
  ''' only if attached with AddHandler.
  ''' </summary>
  Private Sub currInfoButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
    Try
      Dim oPic As PictureBox = CType(sender, System.Windows.Forms.PictureBox)

      Select Case oPic.Name
        Case picCI_Exit.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MClick
        Case picCI_NewRequest.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Case picCI_Unlock.Name
          oPic.Image = My.Resources.btnUnlock30_MClick

        Case picKeyApply.Name
          oPic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Case picKeyGoBack.Name
          oPic.Image = My.Resources.btnGoBack30_MClick
        Case picKeyPaste.Name
          oPic.Image = My.Resources.btnClipboard40_MClick
        Case picKeyReset.Name
          oPic.Image = My.Resources.btnRecycle30_MClick

        Case picRBack.Name
          oPic.Image = My.Resources.btnGoBack30_MClick
        Case picRCancel.Name
          oPic.Image = My.Resources.btnCancel_XRed30_MClick
        Case picREmail.Name
          oPic.Image = My.Resources.btnMail35_MClick
        Case picRGotKey.Name
          oPic.Image = My.Resources.btnUnlock30_MClick
        Case picRPhone.Name
          oPic.Image = My.Resources.btnPhone35_MClick

      End Select
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picCI_Trial_Click(sender As System.Object, e As System.EventArgs) Handles lbCI_Trial.Click, picCI_Trial.Click
    Try
      ' SynchRequestType runs only when the type changes, so repeat clicks on the chosen option do
      ' nothing; Trial uses 0, TLimit 1 and Pro 2.
      If iRequestType <> 0 Then
        iRequestType = 0
        Call SynchRequestType()
      End If
    Catch ex As Exception
    End Try
  End Sub

  Private Sub picCI_TLimit_Click(sender As System.Object, e As System.EventArgs) Handles lbCI_TLimit.Click, picCI_TLimit.Click
    Try
      If iRequestType <> 1 Then
        iRequestType = 1
        Call SynchRequestType()
      End If
    Catch ex As Exception
    End Try
  End Sub

  Private Sub picCI_Pro_Click(sender As System.Object, e As System.EventArgs) Handles lbCI_Pro.Click, picCI_Pro.Click
    Try
      If iRequestType <> 2 Then
        iRequestType = 2
        Call SynchRequestType()
      End If
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Must be called before the form is shown, since the other routines read oCurLicense;
  ''' FillCurrentInfo reports its own errors in the status bar, so Abort comes only from failures
  ''' outside it.
  ''' </summary>
  Friend Sub Initialize(ByRef oLicense As clsVelbeVel)
    Try
      oCurLicense = oLicense
      Call FillCurrentInfo()

    Catch ex As Exception
      Me.DialogResult = Windows.Forms.DialogResult.Abort
    End Try

  End Sub

  Private Sub FillCurrentInfo()

    Try
      sbarExMsg.Text = ""

      ' Optional labels are hidden first so only those for the matched license type below
      ' reappear; the VMWare labels stay hidden in this routine.
      lblTL01.Visible = False
      lblTL02.Visible = False
      lblVMWare01.Visible = False
      lblVMWare02.Visible = False
      lblExpire01.Visible = False
      lblExpire02.Visible = False

      ' Empty fields display N/A; User and EMail are trimmed before the test, so whitespace alone
      ' also shows N/A, while the other fields are tested untrimmed.
      lblCompany.Text = IIf(oCurLicense.LicenseInfo.CompanyName.Length > 0, oCurLicense.LicenseInfo.CompanyName, "N/A").ToString
      lbRCompany.Text = IIf(oCurLicense.LicenseInfo.CompanyName.Length > 0, oCurLicense.LicenseInfo.CompanyName, "N/A").ToString
      lblUserName.Text = IIf(oCurLicense.LicenseInfo.User.Trim.Length > 0, oCurLicense.LicenseInfo.User, "N/A").ToString
      lbRUser.Text = IIf(oCurLicense.LicenseInfo.User.Trim.Length > 0, oCurLicense.LicenseInfo.User, "N/A").ToString
      lblUserEMail.Text = IIf(oCurLicense.LicenseInfo.EMail.Trim.Length > 0, oCurLicense.LicenseInfo.EMail, "N/A").ToString
      lbREMail.Text = IIf(oCurLicense.LicenseInfo.EMail.Trim.Length > 0, oCurLicense.LicenseInfo.EMail, "N/A").ToString
      lblWorkstation.Text = IIf(oCurLicense.LicenseInfo.WStationID.Length > 0, oCurLicense.LicenseInfo.WStationID, "N/A").ToString
      lblSerialNo.Text = IIf(oCurLicense.LicenseInfo.SerialNO.Length > 0, oCurLicense.LicenseInfo.SerialNO, "N/A").ToString
      lbRSerial.Text = IIf(oCurLicense.LicenseInfo.SerialNO.Length > 0, oCurLicense.LicenseInfo.SerialNO, "N/A").ToString
      lblLicenseKey.Text = IIf(oCurLicense.LicenseInfo.LKey.Length > 0, oCurLicense.LicenseInfo.LKey, "N/A").ToString

      ' Falls back to sAppName when the license carries no application name.
      If oCurLicense.ApplicationName.Length = 0 Then
        lblAppName.Text = sAppName
      Else
        lblAppName.Text = oCurLicense.ApplicationName
      End If

      ' Only TRIAL and Time Limited show days left; a type not listed leaves lblLicenseLevel
      ' unchanged.
      Select Case oCurLicense.LicenseType
        Case 0 ' DEMO
          lblLicenseLevel.Text = "DEMO"
        Case 3 ' TRIAL
          lblLicenseLevel.Text = "TRIAL"
          lblExpire01.Visible = True
          lblExpire02.Text = oCurLicense.DaysLeft.ToString
          lblExpire02.Visible = True

        Case 5 ' TimeLimited
          lblLicenseLevel.Text = "Time Limited"
          lblTL01.Visible = True
          lblTL02.Visible = True
          lblTL02.Text = oCurLicense.LicenseInfo.TLSerialNO
          lblExpire01.Visible = True
          lblExpire02.Text = oCurLicense.DaysLeft.ToString
          lblExpire02.Visible = True

        Case 1 ' PRO
          lblLicenseLevel.Text = "PRO"

        Case 7 ' PRO+
          lblLicenseLevel.Text = "PRO+"

      End Select

    Catch ex As Exception
      sbarExMsg.Text = ex.Message
    End Try
  End Sub

  Private Sub picClose_Click(sender As System.Object, e As System.EventArgs) Handles picClose.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  ''' <summary>
  ''' Reparses the clipboard whenever the key panel gains focus, so a key copied after the dialog
  ''' opened is picked up.
  ''' </summary>
  Private Sub panGotKey_GotFocus(sender As Object, e As EventArgs) Handles panGotKey.GotFocus
    Try
      GetKeyFromClipboard()

    Catch ex As Exception

    End Try

  End Sub

  Private Sub panGotKey_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles panGotKey.Paint

  End Sub

  Private Sub GetKeyFromClipboard()
    Try
      Dim sData As String = Clipboard.GetText
      ' When a label ending in Key: comes before the key, parsing starts at it, so earlier text
      ' containing dashes is skipped; the search is case-insensitive through ToUpper, and a match
      ' at position 0 leaves the text as is.
      If sData.ToUpper.IndexOf("KEY: ") > 0 Then sData = sData.Substring(sData.ToUpper.IndexOf("KEY: "))

      ' Cached parts are cleared before parsing so a failed parse does not leave the previous key
      ' in place.
      sTLClip = ""

      sK01 = ""
      sK02 = ""
      sK03 = ""
      sK04 = ""
      picKeyPaste.Enabled = False

      ' Needs more than 27 characters and at least six before the first dash; otherwise sK04 stays
      ' empty and the paste button is disabled below.
      If sData.Length > 27 AndAlso sData.IndexOf("-") > 5 Then
        ' Starts six characters before the first dash: in Key: ABCDEF-GHIJKLM-NOPQ-RSTUVWXY the
        ' dash is at 11, so the text from 5 begins at ABCDEF.
        sData = sData.Substring(sData.IndexOf("-") - 6)
        ' Line breaks become spaces so the serial found below ends at a line break as well as at a
        ' space.
        sData = sData.Trim.Replace(Chr(10), " ").Replace(Chr(13), " ")
        ' Parts are fixed at 6, 7, 4 and 8 characters, each following dash checked at its expected
        ' offset; the example yields ABCDEF, GHIJKLM, NOPQ and RSTUVWXY.
        sK01 = sData.Substring(0, 6)
        sData = sData.Substring(7)
        If sData.IndexOf("-") <> 7 Then Throw New ApplicationException("Invalid data on clipboard")
        sK02 = sData.Substring(0, 7)
        sData = sData.Substring(8)
        If sData.IndexOf("-") <> 4 Then Throw New ApplicationException("Invalid data on clipboard")
        sK03 = sData.Substring(0, 4)
        sData = sData.Substring(5)
        If sData.Length < 8 Then Throw New ApplicationException("Invalid data on clipboard")
        ' Text after the eighth character stays in sData for the serial search.
        sK04 = sData.Substring(0, 8)

        ' The serial label is matched case-sensitively; the value runs from after the label and
        ' any leading spaces to the next space or the end of the text.
        If sData.IndexOf("Time Limited Serial#: ") > -1 Then
          sData = sData.Substring(sData.IndexOf("Time Limited Serial#: ") + "Time Limited Serial#: ".Length).TrimStart
          Dim iSpData As Integer = CInt(IIf(sData.IndexOf(" ") > -1, sData.IndexOf(" "), sData.Length))
          sTLClip = sData.Substring(0, iSpData)
        End If
      End If

      ' Pasting is enabled only when the last part was filled, which needs every offset check to
      ' pass.
      picKeyPaste.Enabled = (sK04.Length > 0)

      If picKeyPaste.Enabled Then
        picKeyPaste.Image = My.Resources.btnClipboard40
      Else
        picKeyPaste.Image = My.Resources.btnClipboard40_Disabled
      End If
    Catch ex As Exception
      ' A failed offset check or clipboard error disables pasting even though parts filled before
      ' the failure stay cached.
      picKeyPaste.Enabled = False
      picKeyPaste.Image = My.Resources.btnClipboard40_Disabled
    End Try
  End Sub

  ''' <summary>
  ''' Each key box reparses the clipboard on focus, refreshing the cached parts and the paste
  ''' button.
  ''' </summary>
  Private Sub txtRKey01_GotFocus(sender As Object, e As System.EventArgs) Handles txRKey01.GotFocus, txRKey02.GotFocus, _
                                                                                 txRKey03.GotFocus, txRKey04.GotFocus
    GetKeyFromClipboard()
  End Sub

  Private Sub txtRKey01_TextChanged(sender As Object, e As EventArgs) Handles txRKey01.TextChanged
  End Sub
End Class
