' Builds a license request from the registration form and keeps the form's license-level display
' in step with the key being typed. Both request paths, phone/text and email, first run
' ValidateFieldInput, which signals failure only by throwing. They then run SaveUInfo, which
' merges the contact fields into a per-machine settings file, and replace oCurLicense with a fresh
' instance before reading its LicenseInfo. The phone path shows the request in an fTxtMsg dialog
' in three formatted sections; the email path escapes spaces and hands a mailto URL to OpenEmail.
' Errors whose message contains "(212)" send the user back to the order box, other errors are
' shown in a message box, and both kinds go to the status bar and are rethrown.
Imports CommonLibrary

Partial Public Class fRegPM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only when the trimmed key is exactly 7 characters are its last four characters (from index
    ''' 3), upper-cased, used to pick a level label; for example "abc30dw" gives "30DW" and so
    ''' TRIAL.
    ''' </summary>
    Private Sub txtRKey02_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txRKey02.TextChanged
        Try
            Dim bIsTLocked As Boolean = False
            Dim bIsTrial As Boolean = False
            ' For any other length both flags stay False, so the serial and days-left controls are
            ' hidden below while the level label keeps its previous text.
            If txRKey02.Text.Trim().Length = 7 Then
                Select Case txRKey02.Text.Trim().ToUpper().Substring(3)
                    Case "00DW"
                        lbRLicLevel.Text = "DEMO"
                    Case "30DW"
                        lbRLicLevel.Text = "TRIAL"
                        txRDaysLeft.Text = oCurLicense.DaysLeft(3, "")
                        bIsTrial = True
                    Case "TLDW"
                        lbRLicLevel.Text = "TIME LIMITED"
                        ' With no serial typed yet, the days-left box keeps whatever it showed
                        ' before.
                        If txRTLSerial.Text.Length > 0 Then
                            txRDaysLeft.Text = oCurLicense.DaysLeft(5, txRTLSerial.Text)
                        End If
                        bIsTLocked = True
                    Case "01DW"
                        lbRLicLevel.Text = "PRO"
                    Case "PPDW"
                        lbRLicLevel.Text = "PRO+"
                    Case Else
                        lbRLicLevel.Text = "DEMO"
                End Select
            End If
            ' Visibility is set after the Select, so the serial controls show only for the
            ' time-limited suffix and the days-left controls for time-limited or trial.
            lblTLSerial.Visible = bIsTLocked
            lblRDaysLeft.Visible = bIsTLocked Or bIsTrial
            txRTLSerial.Visible = bIsTLocked
            txRDaysLeft.Visible = bIsTLocked Or bIsTrial
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CalculateDaysLeft()
        MsgBox(oCurLicense.LicenseType.ToString)
    End Sub

    Private Sub SaveUInfo()
        Try
            ' Details are kept per machine in CommonApplicationData\cylaZa\UInfo.bin. The folder
            ' is created on first use, and any failure is swallowed.
            Dim sUFile As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData)
            sUFile = sUFile + "\cylaZa"

            If Not System.IO.Directory.Exists(sUFile) Then
                System.IO.Directory.CreateDirectory(sUFile)
            End If

            sUFile = sUFile + "\UInfo.bin"
            ' Only fields that are non-blank after trimming become keys, so an empty form field
            ' never reaches the file.
            Dim colUPars As New Collections.Generic.Dictionary(Of String, String)
            If txRCompany.Text.Trim.Length > 0 Then colUPars.Add("company name", txRCompany.Text.Trim)
            If txRFName.Text.Trim.Length > 0 Then colUPars.Add("first name", txRFName.Text.Trim)
            If txRLName.Text.Trim.Length > 0 Then colUPars.Add("last name", txRLName.Text.Trim)
            If txREmail.Text.Trim.Length > 0 Then colUPars.Add("email", txREmail.Text.Trim)

            If sUFile.Length > 0 Then
                If System.IO.File.Exists(sUFile) Then
                    ''UPdate existing file
                    ''Read existing file
                    Dim colUPars1 As Collections.Generic.Dictionary(Of String, String) = ReadSettingBINFile(sUFile, "="c)
                    ''Add New keys
                    For Each oPair As Collections.Generic.KeyValuePair(Of String, String) In colUPars
                        ' Merge rule: a stored non-empty value is kept, and a form value only
                        ' fills a key that is missing or stored as an empty string; a changed
                        ' email on the form therefore does not replace an existing one.
                        If Not colUPars1.ContainsKey(oPair.Key) Then
                            colUPars1.Add(oPair.Key, oPair.Value)
                        Else
                            If colUPars1(oPair.Key).Length = 0 Then colUPars1(oPair.Key) = oPair.Value
                        End If
                    Next
                    ' The whole merged dictionary is written back, using the same '=' separator
                    ' that the read used.
                    WriteSettingBINFile(sUFile, colUPars1, "="c)
                Else
                    WriteSettingBINFile(sUFile, colUPars, "="c)
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True or throws; callers treat any exception as a failed validation and never receive
    ''' False from here.
    ''' </summary>
    Private Function ValidateFieldInput() As Boolean
        Try
            Dim sReqFiedls As New Generic.List(Of String)

            With Me
                ' The order number is optional, but leaving it blank asks the user whether to go
                ' on.
                If .txROrder.Text.Trim.Length = 0 Then
                    Dim sbEx As New System.Text.StringBuilder("Order# Missing" + vbNewLine + vbNewLine)
                    sbEx.Append("You left the Order# field empty." + vbCr + vbLf + "This could delay a processing of your registration." + vbCr + vbLf)
                    sbEx.Append("If you already paid for your license please click 'NO' " + vbCr + vbLf + "and provide the Order#." + vbCr + vbLf)
                    sbEx.Append("Otherwise continue with your registration and you will be " + vbCr + vbLf + "contacted by our sales department." + vbCr + vbLf + vbCr + vbLf)
                    sbEx.Append("Do you want to continue with your registration?")
                    Dim bContinue As Boolean = False
                    ' Yes continues with the checks; No throws a message containing "(212)", which
                    ' callers search for to refocus the order box; Cancel or closing the box
                    ' throws the cancel message, which callers show in a message box.
                    Select Case MsgBox(sbEx.ToString, CType(MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, MsgBoxStyle), "  *****  ORDER NUMBER MISSING  *****  ")
                        Case MsgBoxResult.Yes
                            Exit Select
                        Case MsgBoxResult.No
                            Throw New ApplicationException("(212)")
                        Case Else
                            Throw New ArgumentException("Operation Canceled By User")
                    End Select
                End If
                ' Only an empty email box counts as missing; unlike the order check, the length
                ' here is not trimmed.
                If .txREmail.Text.Length = 0 Then sReqFiedls.Add("EMail")
                Dim sTMP As New System.Text.StringBuilder("")

                ' Lists each missing field upper-cased on its own line under the heading, for
                ' example "EMAIL", and throws that text.
                If sReqFiedls.Count > 0 Then
                    sTMP.Append("Please enter required fields:" + vbCr + vbLf)
                    For Each sField As String In sReqFiedls
                        sTMP.Append(vbCr + vbLf)
                        sTMP.Append(sField.ToUpper())
                    Next
                    Dim ex As New ApplicationException(sTMP.ToString())
                    Throw ex
                End If
                Return True
            End With
        Catch ex As Exception
            Throw ex

        End Try
    End Function

    Private Sub PhoneRegistration()
        Try
            ' A validation exception skips straight to the catch below, so nothing is saved or
            ' shown.
            Dim bIsValid As Boolean = ValidateFieldInput()
            Dim frmMsg As New fTxtMsg
            frmMsg.mnuCopyRTF.Visible = False
            If bIsValid Then
                SaveUInfo()
                ' The license object is rebuilt from its own registry and application paths before
                ' any LicenseInfo value is read below.
                oCurLicense = New clsVelbeVel(oCurLicense.RegPath, oCurLicense.AppPath, "", "")
                Dim sbLicRequest As New Text.StringBuilder(vbCrLf)
                sbLicRequest.Append("If your automatic Email generation failed you can use the information below to register your application." + vbCr + vbLf)
                sbLicRequest.Append("To send an email with registration request you can either " + vbCr + vbLf)
                sbLicRequest.Append("copy the information to clipboard (use context menu - right-button click)" + vbCr + vbLf)
                sbLicRequest.Append("or save the information as a text file (use the button below) and attach " + vbCr + vbLf)
                sbLicRequest.Append("the text file with an email registration request to register@vendor.example." + vbCr + vbLf + vbCr + vbLf)
                sbLicRequest.Append("As an option you can call us at (555) 555-0100 and provide us " + vbCr + vbLf)
                sbLicRequest.Append("with the information below to get the activation key." + vbCr + vbLf + vbCr + vbLf)
                frmMsg.cmdSave.Visible = True
                frmMsg.Text = "Example Vendor - SOFTWARE REGISTRATION"
                frmMsg.txtMessage.Text = sbLicRequest.ToString()
                ' The dialog text is built in three parts; each part is appended, then selected by
                ' its start position and length, and given its own font and colour.
                Dim iRPos As Integer = 0
                Dim iRLength As Integer = sbLicRequest.Length
                Dim oRFont As System.Drawing.Font

                frmMsg.txtMessage.Select(iRPos, iRLength)
                oRFont = New Font("Segoe UI", 9.75, FontStyle.Bold)
                frmMsg.txtMessage.SelectionFont = oRFont
                frmMsg.txtMessage.SelectionColor = Color.DarkRed

                ' The start is taken from the current text length before appending, so the
                ' selection covers only the new part.
                iRPos = frmMsg.txtMessage.Text.Length
                sbLicRequest = New Text.StringBuilder("If you plan to get your registration key over the phone, " + vbCr + vbLf)
                sbLicRequest.Append("please keep this form open to provide us with the necessary information.")
                sbLicRequest.Append(vbCr + vbLf)
                iRLength = sbLicRequest.Length
                frmMsg.txtMessage.AppendText(sbLicRequest.ToString())
                frmMsg.txtMessage.Select(iRPos, iRLength)
                oRFont = Nothing
                oRFont = New Font("Segoe UI", 9.25, FontStyle.Bold)
                frmMsg.txtMessage.SelectionFont = oRFont
                frmMsg.txtMessage.SelectionColor = Color.Black

                iRPos = frmMsg.txtMessage.Text.Length

                ' Marks on the dialog where the registration data starts, after the two
                ' instruction sections.
                frmMsg.iRegStart = iRPos

                ''Append Software Registration info
                sbLicRequest = New Text.StringBuilder(vbCr + vbLf)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append(sAppName)
                sbLicRequest.Append(" - Software registration request (")

                ' Hex-encodes the computer name by taking each character's Asc code as a byte; for
                ' example "PC1" gives 80, 67, 49, which becomes "504331".
                Dim baByteArray() As Byte
                Dim sComputerName As String
                sComputerName = My.Computer.Name
                ReDim baByteArray(sComputerName.Length - 1)
                For Indx As Integer = 0 To sComputerName.Length - 1
                    baByteArray(Indx) = CByte(Asc(sComputerName(Indx)))
                Next
                sComputerName = fnBytesToString(baByteArray)

                ' The workstation ID and the hex name are joined with no separator between them.
                sbLicRequest.Append(oCurLicense.LicenseInfo.WStationID & sComputerName)
                sbLicRequest.Append(")")
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("License Type: ")
                ' Request type 2 is PRO, 3 is PRO+ and 1 is time limited; any other value,
                ' including 0, is reported as TRIAL.
                Select Case iRequestType
                    Case 2
                        sbLicRequest.Append("PRO")
                    Case 3
                        sbLicRequest.Append("PRO+")
                    Case 1
                        sbLicRequest.Append("Time Limited")
                    Case Else
                        sbLicRequest.Append("TRIAL")
                End Select
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Application Name: ")
                sbLicRequest.Append(sAppName)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Version: ")
                sbLicRequest.Append(My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString + "." + My.Application.Info.Version.Revision.ToString)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Serial Number: ")
                sbLicRequest.Append(oCurLicense.LicenseInfo.SerialNO)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Order Number: ")
                sbLicRequest.Append(Me.txROrder.Text.Trim)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Company Name: ")
                sbLicRequest.Append(oCurLicense.LicenseInfo.CompanyName)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("User Name: ")
                sbLicRequest.Append(oCurLicense.LicenseInfo.User)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("User EMail: ")
                sbLicRequest.Append(oCurLicense.LicenseInfo.EMail)
                sbLicRequest.Append(vbCr + vbLf)
                sbLicRequest.Append("Comments: ")
                sbLicRequest.Append(vbTab)
                ' Each line break in the comments gets two tabs after it, so continuation lines
                ' are indented under the first line, which follows a single tab.
                sbLicRequest.Append(Me.txRComments.Text.Replace(vbCr + vbLf, vbCr + vbLf + vbTab + vbTab))
                sbLicRequest.Append(vbCr + vbLf)

                sbLicRequest.Append("LMatrix: ")
                sbLicRequest.Append(oCurLicense.LicenseInfo.LMatrix)
                sbLicRequest.Append(vbCr + vbLf)
                iRLength = sbLicRequest.Length
                frmMsg.txtMessage.AppendText(sbLicRequest.ToString())
                frmMsg.txtMessage.Select(iRPos, iRLength)
                oRFont = Nothing
                oRFont = New Font("Verdana", 10, FontStyle.Regular)
                frmMsg.txtMessage.SelectionFont = oRFont
                frmMsg.txtMessage.SelectionColor = Color.Black
                iRPos = frmMsg.txtMessage.Text.Length


                ' The yyyyMMddHHmmss stamp gives a 14-digit, to-the-second suffix, so saved
                ' request files sort by creation time.
                frmMsg.sSaveFileName = sAppName + "_License request_" + Now.ToString("yyyyMMddHHmmss") + ".txt"
                ' ShowDialog blocks until the user closes the dialog, and the dialog is disposed
                ' only after that.
                frmMsg.ShowDialog()

            Else
                Throw New ApplicationException("Data entry validation failed (471)")
            End If
            frmMsg.Dispose()
        Catch ex As Exception
            ' The "(212)" marker is found by substring, so the user is just pointed to the order
            ' box; any other error is shown in a box and put on the status bar with line breaks
            ' turned into spaces and double spaces collapsed in a single pass. Both cases rethrow
            ' to the caller.
            If ex.Message.IndexOf("(212)") > -1 Then
                sbarExMsg.Text = "Please Enter a Valid Order Number."
                txROrder.Focus()
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "LICENSE REQUEST ERROR")
                sbarExMsg.Text = ex.Message.Replace(vbCr + vbLf, " ").Replace("  ", " ")
            End If
            Throw ex

        End Try
    End Sub

    Private Sub fnCreateEMail()
        Try
            Dim bIsValid As Boolean = ValidateFieldInput()

            If bIsValid Then
                SaveUInfo()
                ' As on the phone path, the license object is rebuilt before its LicenseInfo
                ' fields are put into the body.
                oCurLicense = New clsVelbeVel(oCurLicense.RegPath, oCurLicense.AppPath, "", "")
                Dim sTMP As String
                Dim sMailTo As String = "register@vendor.example"
                ' The subject uses the default Now.ToString format, so its look follows the
                ' machine's culture settings.
                Dim sSubj As String = sAppName + " - License request " + Now.ToString()
                Dim sBody As New Text.StringBuilder("Software registration request (")
                Dim baByteArray() As Byte
                Dim sComputerName As String
                sComputerName = My.Computer.Name
                ReDim baByteArray(sComputerName.Length - 1)
                For Indx As Integer = 0 To sComputerName.Length - 1
                    baByteArray(Indx) = CByte(Asc(sComputerName(Indx)))
                Next
                sTMP = fnBytesToString(baByteArray)

                ' The same workstation ID plus hex computer name as the phone request, built in
                ' the same way.
                sBody.Append(oCurLicense.LicenseInfo.WStationID & sTMP)
                sBody.Append(")")
                ' "%0A" is the URL-escaped line feed, because the body travels inside a mailto URL
                ' rather than as plain text.
                sBody.Append("%0A")
                sBody.Append("%0A")
                sBody.Append("License Type: ")
                Select Case iRequestType
                    Case 2
                        sBody.Append("PRO")
                    Case 3
                        sBody.Append("PRO+")
                    Case 1
                        sBody.Append("TIME LIMITED")
                    Case Else
                        sBody.Append("TRIAL")
                End Select
                sBody.Append("%0A")
                sBody.Append("Application Name: ")
                sBody.Append(sAppName)
                sBody.Append("%0A")
                sBody.Append("Version: ")
                sBody.Append(My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + "." + My.Application.Info.Version.Build.ToString + "." + My.Application.Info.Version.Revision.ToString)
                sBody.Append("%0A")
                sBody.Append("Serial Number: ")
                sBody.Append(oCurLicense.LicenseInfo.SerialNO)
                sBody.Append("%0A")
                sBody.Append("Order Number: ")
                sBody.Append(Me.txROrder.Text.Trim)
                sBody.Append("%0A")
                sBody.Append("Company Name: ")
                sBody.Append(oCurLicense.LicenseInfo.CompanyName)
                sBody.Append("%0A")
                sBody.Append("User Name: ")
                sBody.Append(oCurLicense.LicenseInfo.User)
                sBody.Append("%0A")
                sBody.Append("User EMail: ")
                sBody.Append(oCurLicense.LicenseInfo.EMail)
                sBody.Append("%0A")
                sBody.Append("Comments: ")
                sBody.Append(Me.txRComments.Text)
                sBody.Append("%0A")
                sBody.Append("LMatrix: ")
                ' Unlike the phone text, the LMatrix value here starts on its own line after the
                ' label.
                sBody.Append("%0A")
                sBody.Append(oCurLicense.LicenseInfo.LMatrix)
                sBody.Append("%0A")

                ' Only spaces are escaped, to %20; every other character goes into the URL
                ' unchanged.
                sMailTo = sMailTo.Replace(" ", "%20")
                sSubj = sSubj.Replace(" ", "%20")
                sTMP = sBody.ToString.Replace(" ", "%20")
                OpenEmail(sMailTo, sSubj, sTMP)
            Else
                Throw New ApplicationException("Data entry validation failed (471)")
            End If
        Catch ex As Exception
            If ex.Message.IndexOf("(212)") > -1 Then
                sbarExMsg.Text = "Please Enter a Valid Order Number."
                txROrder.Focus()
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical, "LICENSE REQUEST ERROR")
                sbarExMsg.Text = ex.Message.Replace(vbCr + vbLf, " ").Replace("  ", " ")
            End If
            Throw ex
        End Try
    End Sub

    Public Function OpenEmail(ByVal EmailAddress As String, ByVal Subject As String, ByVal Body As String) As Boolean
        ' *******************************************************
        ' Opens the user's default mail client.
        '
        ' @param EmailAddress: Address to send to
        ' @param Subject: Subject for email
        ' @param Body: Body of email
        ' @returns: True if mail was probably sent. 
        '          (This is the best we can do!)
        ' *******************************************************
        Try
            Dim Success As Boolean = True
            Dim EmailURL As String = ""
            EmailURL = EmailAddress
            ' *** Mailto: has to be at start of the URL + email address
            If Not EmailURL.ToLower().StartsWith("mailto:") Then
                EmailURL = "mailto:" & EmailURL
            End If
            ' *** Add on subject
            If Subject <> "" Then
                EmailURL = EmailURL & "?subject=" & Subject
            End If
            ' *** Add on body
            If Body <> "" Then
                ' The body joins with '?' when there is no subject and '&' otherwise; for example
                ' the address "x", an empty subject and the body "b" give "mailto:x?body=b".
                EmailURL += CStr(IIf(Subject = "", "?", "&"))
                EmailURL = EmailURL & "body=" & Body
            End If

            ' *** Try Default client
            Try
                ' Any exception from launching the URL sets Success to False; the advice box
                ' appears only when the launch call does not throw.
                Dim ps As Process = ShellOpen(EmailURL)
                Dim sMsg As String = "If your default email application will not start, please use the 'REGISTER BY PHONE' option."
                MsgBox(sMsg)
            Catch
                Success = False
            End Try

            Return Success
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Each byte becomes two upper-case hex digits; an empty array gives "", and any exception,
    ''' such as a null array, also gives "".
    ''' </summary>
    Private Function fnBytesToString(ByVal arrSource() As Byte) As String
        Try
            Dim sTMP As New System.Text.StringBuilder("")
            For iCnt As Integer = 0 To arrSource.Length - 1
                sTMP.Append(arrSource(iCnt).ToString("X2"))
            Next
            Return sTMP.ToString()
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Clearing the text also hides the status bar through the TextChanged handler below.
    ''' </summary>
    Private Sub sbarExMsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click
        Try
            sbarExMsg.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The status bar is visible only while it holds a message.
    ''' </summary>
    Private Sub sbarExMsg_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbarExMsg.TextChanged
        Try
            sbarExMsg.Visible = sbarExMsg.Text.Length > 0
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Recalculates once the serial is longer than 4 characters and the untrimmed key is 7
    ''' characters ending in "TLDW" in any case; a result of zero or less blanks the box, and
    ''' shorter serials leave it unchanged.
    ''' </summary>
    Private Sub txRTLSerial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txRTLSerial.TextChanged
        Try
            If txRTLSerial.Text.Length > 4 AndAlso txRKey02.Text.Length = 7 AndAlso txRKey02.Text.Substring(3).ToUpper() = "TLDW" Then
                Dim iDaysLeft As Integer = oCurLicense.DaysLeft(5, txRTLSerial.Text)
                If iDaysLeft > 0 Then
                    txRDaysLeft.Text = iDaysLeft.ToString()
                Else
                    txRDaysLeft.Text = ""
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
