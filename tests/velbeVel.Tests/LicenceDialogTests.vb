Imports System.IO
Imports System.Collections.Generic
Imports Xunit
Imports velbeVel
Imports CommonLibrary.modCommon

''' <summary>
''' The jobs of the registration dialogs, opened as the program opens them (License.Register), with
''' every modal window answered by the test.
''' </summary>
Public Class LicenceDialogTests
    Inherits DialogTestBase

    ''' <summary>
    ''' Pasted by both key tests. Its second group "123TLDW" is 7 characters and ends in "TLDW",
    ''' which fRegPM's key-box handler maps to TIME LIMITED; the tests expect the serial line to
    ''' fill the serial box.
    ''' </summary>
    Private Const sKeyText As String = "KEY: ABCDEF-123TLDW-ABCD-12345678" & vbCrLf & "Time Limited Serial#: SER12345"

    ''' <summary>
    ''' Pairs alternate key then value, so ("email", "x") gives one entry. An odd count reads past
    ''' the end, and a repeated key makes Add throw.
    ''' </summary>
    Private Shared Function Details(ParamArray aPairs() As String) As Dictionary(Of String, String)
        Dim dictDetails As New Dictionary(Of String, String)
        For i As Integer = 0 To aPairs.Length - 1 Step 2
            dictDetails.Add(aPairs(i), aPairs(i + 1))
        Next
        Return dictDetails
    End Function

    <Fact>
    Public Sub BothDialogsShowTheStoredLicenceAsDemo()
        ' Written under this test's own key, so the licence object reads it back. The middle group
        ' "12301DW" would show PRO in fRegPM's key box, but the licence object reports DEMO
        ' whatever is stored, so both dialogs are expected to show DEMO.
        helperClasses.commLib.RegValueWrite(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, "License Key", "ABCDEF-12301DW-ABCD-12345678", Environment.Is64BitOperatingSystem)
        ' UInfo.bin is the first file the licence object reads, so these values win over
        ' LUInfo.bin and pelroriaUInfo.bin. The user line is first and last name joined by a space
        ' and trimmed.
        WriteSettingBINFile(sUInfo, Details("company name", "Stored Co", "first name", "Ann", "last name", "Lee", "email", "ann@example.com"), "="c)
        ' One expectation for both dialogs. The licence object never fills the serial or
        ' workstation fields, and the labels are expected to read "N/A"; Find(...)(0) throws if a
        ' form lacks one of these controls.
        Dim oShown As Action(Of Form) =
            Sub(f) Assert.Equal({"DEMO", "picTest", "Stored Co", "Ann Lee", "ann@example.com", "N/A", "N/A", "ABCDEF-12301DW-ABCD-12345678"},
                                {"lblLicenseLevel", "lblAppName", "lblCompany", "lblUserName", "lblUserEMail", "lblSerialNo", "lblWorkstation", "lblLicenseKey"}.Select(Function(sName) f.Controls.Find(sName, True)(0).Text))
        ' Variant 0 opens fRegPM; any other variant opens fRegisterSimple.
        Register(0, False, OnForm(Of fRegPM)(
            Sub(f)
                oShown(f)
                Assert.False(f.lblExpire02.Visible)
                Assert.NotNull(f.picCI_Trial.Image)
                ClickOn(f.picCI_Exit)
            End Sub))
        Register(1, False, OnForm(Of fRegisterSimple)(
            Sub(f)
                oShown(f)
                f.cmdClose01.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub NewRequestRefusesEmptyEMailAndNoKeepsTheOrderBox()
        Dim fReg As fRegPM = Nothing
        Register(0, False,
            OnForm(Of fRegPM)(
                Sub(f)
                    fReg = f
                    ' ClickOn is expected to switch fRegPM from the current-licence panel to the
                    ' request panel.
                    ClickOn(f.picCI_NewRequest)
                    Assert.True(f.panRequest.Visible)
                    ' The order box is filled and the e-mail box is left empty, so
                    ' ValidateFieldInput skips the order prompt. It throws the "required fields"
                    ' message, which fnCreateEMail's catch shows in an error box.
                    f.txRFName.Text = "Ann"
                    f.txROrder.Text = "A-42"
                    ' The click leads to a modal box, which the next step answers.
                    Later(f, Sub() ClickOn(f.picREmail))
                End Sub),
            OnMsgBox("Please enter required fields:" & vbCrLf & vbCrLf & "EMAIL", DialogResult.OK),
            Act(Sub()
                    ' The catch turns each CR/LF into a space and then collapses double spaces, so
                    ' the status reads "Please enter required fields: EMAIL".
                    Assert.StartsWith("Please enter required fields:", fReg.sbarExMsg.Text)
                    fReg.txREmail.Text = "ann@example.com"
                    ' An empty order box now brings up the Yes/No/Cancel prompt before the e-mail
                    ' check.
                    fReg.txROrder.Text = ""
                    Later(fReg, Sub() ClickOn(fReg.picREmail))
                End Sub),
            OnMsgBox("Order# Missing", DialogResult.No),
            Act(Sub()
                    Assert.Equal("Please Enter a Valid Order Number.", fReg.sbarExMsg.Text)
                    Assert.True(fReg.panRequest.Visible)
                    Assert.Same(fReg.txROrder, fReg.ActiveControl)
                    ' Validation failed before OpenEmail was reached, so nothing is expected to
                    ' have been opened.
                    Assert.Equal("", Opened())
                    ClickOn(fReg.picRCancel)
                End Sub))
    End Sub

    <Fact>
    Public Sub CancelOnTheOrderPromptKeepsfRegisterSimpleOpen()
        Dim fReg As fRegisterSimple = Nothing
        Register(1, False,
            OnForm(Of fRegisterSimple)(
                Sub(f)
                    fReg = f
                    f.cmdCPRO.PerformClick()
                    f.txRQFirstName.Text = "Ann"
                    f.txRQLastName.Text = "Lee"
                    f.txRQEMail.Text = "ann@example.com"
                    Later(f, Sub() f.cmdTEMail.PerformClick())
                End Sub),
            OnMsgBox("Order# Missing", DialogResult.Cancel),
            OnMsgBox("Operation Canceled By User (212)", DialogResult.OK),
            Act(Sub()
                    Assert.True(fReg.Visible)
                    Assert.Equal(12, fReg.grpRequestInfo.Left)
                    Assert.Equal("Operation Canceled By User (212)", fReg.sbarExMsg.Text)
                    ' No LUInfo.bin means the user details were never saved.
                    Assert.False(File.Exists(sAppPath & "\LUInfo.bin"))
                    fReg.cmdTClose.PerformClick()
                End Sub))
    End Sub

    <Fact>
    Public Sub EMailRequestOffRegPMSavesDetailsAndHandsTheRequestToTheMailClient()
        WriteSettingBINFile(sUInfo, Details("company name", "Stored Co"), "="c)
        Register(0, False,
            OnForm(Of fRegPM)(
                Sub(f)
                    ' The test expects this choice to make the request read "License Type: PRO".
                    ClickOn(f.picCI_Pro)
                    ClickOn(f.picCI_NewRequest)
                    ' The stored company fills the request form.
                    Assert.Equal("Stored Co", f.txRCompany.Text)
                    ' SaveUInfo keeps an existing non-empty value, so the typed company is
                    ' dropped. The licence object is then rebuilt from the file, so "Stored Co" is
                    ' both saved and mailed.
                    f.txRCompany.Text = "Typed Co"
                    f.txRFName.Text = "Ann"
                    f.txRLName.Text = "Lee"
                    f.txREmail.Text = "ann@example.com"
                    f.txROrder.Text = "A-42"
                    Later(f, Sub() ClickOn(f.picREmail))
                End Sub),
            OnMsgBox("REGISTER BY PHONE", DialogResult.OK),
            Function() Opened().Length > 0,
            OnForm(Of fRegPM)(
                Sub(f)
                    Dim dictSaved = ReadSettingBINFile(sUInfo, "="c)
                    Assert.Equal({"Stored Co", "Ann", "Lee", "ann@example.com"}, {dictSaved("company name"), dictSaved("first name"), dictSaved("last name"), dictSaved("email")})
                    Dim sMail As String = Opened()
                    ' Only the subject's prefix is fixed. Its tail is Now.ToString() in the
                    ' current culture, with spaces turned into %20.
                    Assert.StartsWith("mailto:register@vendor.example?subject=picTest%20-%20License%20request%20", sMail)
                    ' In the body, line breaks are %0A and spaces are %20.
                    For Each sPart As String In {"&body=Software%20registration%20request%20(", "License%20Type:%20PRO%0A", "Order%20Number:%20A-42%0A",
                                                 "Company%20Name:%20Stored%20Co%0A", "User%20Name:%20Ann%20Lee%0A", "User%20EMail:%20ann@example.com%0A"}
                        Assert.Contains(sPart, sMail)
                    Next
                    ClickOn(f.picRCancel)
                End Sub))
    End Sub

    <Fact>
    Public Sub EMailRequestOffRegisterSimpleSavesDetailsAndHandsTheRequestToTheMailClient()
        ' This pre-stored e-mail is in LUInfo.bin, which is read after UInfo.bin. The base class
        ' removed UInfo.bin, so this value fills the licence object.
        WriteSettingBINFile(sAppPath & "\LUInfo.bin", Details("email", "old@example.com"), "="c)
        Register(1, False,
            OnForm(Of fRegisterSimple)(
                Sub(f)
                    f.cmdCPRO.PerformClick()
                    Assert.Equal("old@example.com", f.txRQEMail.Text)
                    f.txRQFirstName.Text = "Ann"
                    f.txRQLastName.Text = "Lee"
                    f.txRQEMail.Text = "new@example.com"
                    f.txRQOrder.Text = "A-42"
                    Later(f, Sub() f.cmdTEMail.PerformClick())
                End Sub),
            OnMsgBox("REGISTER BY PHONE", DialogResult.OK),
            Function() Opened().Length > 0,
            OnForm(Of fRegisterSimple)(
                Sub(f)
                    Dim dictLocal = ReadSettingBINFile(sAppPath & "\LUInfo.bin", "="c)
                    ' sRoot is the parent of sAppPath, the third place the licence object reads.
                    Dim dictShared = ReadSettingBINFile(sRoot & "\pelroriaUInfo.bin", "="c)
                    ' The local file is expected to keep the old e-mail and to get the full user
                    ' name as its company.
                    Assert.Equal({"old@example.com", "Ann Lee", "A-42"}, {dictLocal("email"), dictLocal("company name"), dictLocal("order number")})
                    Assert.Equal({"new@example.com", "Ann", "A-42"}, {dictShared("email"), dictShared("first name"), dictShared("order number")})
                    Dim sMail As String = Opened()
                    Assert.StartsWith("mailto:register@licensing-desk.example?subject=picTest%20-%20License%20request%20", sMail)
                    ' The mailed e-mail is the old one, read back from LUInfo.bin ahead of the
                    ' shared file.
                    For Each sPart As String In {"License%20Type:%20PRO%0A", "Company%20Name:%20Ann%20Lee%0A", "User%20Name:%20Ann%20Lee%0A", "User%20EMail:%20old@example.com%0A"}
                        Assert.Contains(sPart, sMail)
                    Next
                    f.cmdTClose.PerformClick()
                End Sub))
    End Sub

    <Fact>
    Public Sub PhoneRequestShowsTheTextThatSavesAndCopies()
        Dim sSaved As String = Path.Combine(sRoot, "request.txt")
        Dim sRequest As String = ""
        Register(0, False,
            OnForm(Of fRegPM)(
                Sub(f)
                    ClickOn(f.picCI_NewRequest)
                    f.txRFName.Text = "Ann"
                    f.txREmail.Text = "ann@example.com"
                    f.txROrder.Text = "A-42"
                    ' No level was picked, so the request falls to the Case Else of the type
                    ' mapping, TRIAL.
                    Later(f, Sub() ClickOn(f.picRPhone))
                End Sub),
            OnForm(Of fTxtMsg)(
                Sub(f)
                    Assert.True(f.cmdSave.Visible)
                    Assert.Contains("(555) 555-0100", f.txtMessage.Text)
                    ' iRegStart is where the details begin, after the two instruction sections.
                    ' Copy and Save are expected to use only this part.
                    sRequest = f.txtMessage.Text.Substring(f.iRegStart)
                    Assert.Contains("picTest - Software registration request (", sRequest)
                    Assert.Contains("License Type: TRIAL", sRequest)
                    Assert.Contains("Order Number: A-42", sRequest)
                    Assert.Contains("User EMail: ann@example.com", sRequest)
                    f.mnuCopy.PerformClick()
                    Assert.Equal(sRequest, Clipboard.GetText)
                    Later(f, Sub() f.cmdSave.PerformClick())
                End Sub),
            Function()
                ' The save dialog is found by its caption once it is visible; False makes the step
                ' wait.
                Dim fSave As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Text = "Save As" AndAlso o.Visible)
                If fSave Is Nothing Then Return False
                Dim cmbName As ComboBox = fSave.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                ' sSaveFileName ends in a yyyyMMddHHmmss timestamp, which is 14 digits.
                Assert.Matches("^picTest_License request_\d{14}\.txt$", cmbName.Text)
                ' A full path typed into the name box decides where the file goes.
                cmbName.Text = sSaved
                fSave.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                Return True
            End Function,
            OnForm(Of fTxtMsg)(
                Sub(f)
                    Assert.Equal(sRequest, File.ReadAllText(sSaved))
                    f.Close()
                End Sub),
            OnForm(Of fRegPM)(Sub(f) ClickOn(f.picRCancel)))
    End Sub

    <Fact>
    Public Sub fRegPMTakesAKeyFromTheClipboardAndApplyIsRefused()
        Clipboard.SetText(sKeyText)
        Dim fReg As fRegPM = Nothing
        Register(0, False,
            OnForm(Of fRegPM)(
                Sub(f)
                    fReg = f
                    ClickOn(f.picCI_Unlock)
                    Assert.True(f.panGotKey.Visible)
                    Assert.True(f.picKeyPaste.Enabled)
                    ' After the paste, the key is expected to be split into its four groups plus
                    ' the serial.
                    ClickOn(f.picKeyPaste)
                    Assert.Equal({"ABCDEF", "123TLDW", "ABCD", "12345678", "SER12345"}, {f.txRKey01.Text, f.txRKey02.Text, f.txRKey03.Text, f.txRKey04.Text, f.txRTLSerial.Text})
                    Assert.Equal("TIME LIMITED", f.lbRLicLevel.Text)
                    ' A TLDW key sets bIsTLocked, which shows the serial box.
                    Assert.True(f.txRTLSerial.Visible)
                    ' Apply reaches ValidateNewKEY, which always throws its "(883)" refusal.
                    Later(f, Sub() ClickOn(f.picKeyApply))
                End Sub),
            OnMsgBox("not accepted", DialogResult.OK),
            Act(Sub()
                    Assert.True(fReg.Visible)
                    Assert.Contains("(883)", fReg.sbarExMsg.Text)
                    ' A refused key writes neither value, so both read back empty.
                    Assert.Equal({"", ""}, {RegValue("License Key"), RegValue("Time Limited Serial Number")})
                    ClickOn(fReg.picKeyGoBack)
                    Assert.True(fReg.panCurrent.Visible)
                    ClickOn(fReg.picCI_Exit)
                End Sub))
    End Sub

    <Fact>
    Public Sub fRegisterSimpleTakesAKeyFromTheClipboardAndApplyIsRefused()
        Clipboard.SetText(sKeyText)
        Dim fReg As fRegisterSimple = Nothing
        Register(1, False,
            OnForm(Of fRegisterSimple)(
                Sub(f)
                    fReg = f
                    f.cmdCHaveKey.PerformClick()
                    ' A left edge of 12 is where the key group is expected to sit once shown.
                    Assert.Equal(12, f.grpHaveKey.Left)
                    Assert.True(f.cmdRPaste.Visible)
                    f.cmdRPaste.PerformClick()
                    Assert.Equal({"ABCDEF", "123TLDW", "ABCD", "12345678", "SER12345"}, {f.txtRKey01.Text, f.txtRKey02.Text, f.txtRKey03.Text, f.txtRKey04.Text, f.txtRTLSerial.Text})
                    Assert.Equal("The new license level is: TIME LIMITED", f.sbarStatus.Text)
                    Later(f, Sub() f.cmdRApply.PerformClick())
                End Sub),
            OnMsgBox("not accepted", DialogResult.OK),
            Act(Sub()
                    Assert.True(fReg.Visible)
                    Assert.Contains("(883)", fReg.sbarExMsg.Text)
                    Assert.Equal({"", ""}, {RegValue("License Key"), RegValue("Time Limited Serial Number")})
                    fReg.cmdRCancel.PerformClick()
                    fReg.cmdClose01.PerformClick()
                End Sub))
    End Sub

    <Fact>
    Public Sub TrialActivationIsRefusedAndOfferedOnlyWhenAllowed()
        Register(1, False, OnForm(Of fRegisterSimple)(
            Sub(f)
                f.optTrial.Checked = True
                f.cmdCTrial.PerformClick()
                ' Without bAllowTrial, the activate button stays hidden.
                Assert.False(f.cmdActivateTrial.Visible)
                f.cmdTClose.PerformClick()
            End Sub))
        Register(1, True, OnForm(Of fRegisterSimple)(
            Sub(f)
                f.optTrial.Checked = True
                f.cmdCTrial.PerformClick()
                Assert.True(f.cmdActivateTrial.Visible)
                ' ActivateTrial returns an empty key. The dialog is expected to report (882) and
                ' store no key.
                f.cmdActivateTrial.PerformClick()
                Assert.True(f.Visible)
                Assert.Equal("Trial License Activation Failed (882).", f.sbarExMsg.Text)
                Assert.Equal("", RegValue("License Key"))
                f.cmdTClose.PerformClick()
            End Sub))
    End Sub

    <Fact>
    Public Sub EachDialogIsDraggedByItsBar()
        Dim oDrag As Action(Of Form, Label) =
            Sub(f, lbBar)
                Dim pntStart As Point = f.Location
                ' Down at (10,10), then a move to (40,30), gives an offset of (30,20), which the
                ' form should follow.
                Raise(lbBar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
                Raise(lbBar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
                Assert.Equal(New Point(pntStart.X + 30, pntStart.Y + 20), f.Location)
                Raise(lbBar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
                ' After the button is released, moves are ignored.
                Raise(lbBar, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
                Assert.Equal(New Point(pntStart.X + 30, pntStart.Y + 20), f.Location)
                ' Setting DialogResult closes the modal form.
                f.DialogResult = DialogResult.Cancel
            End Sub
        Register(0, False, OnForm(Of fRegPM)(Sub(f) oDrag(f, f.lbDragBar)))
        Register(1, False, OnForm(Of fRegisterSimple)(Sub(f) oDrag(f, f.lbDragBar)))
    End Sub

End Class
