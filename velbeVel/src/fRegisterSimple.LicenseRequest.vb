' Handles the license-request side of the registration form. Each of the three license-type
' buttons fills the request panel from the current license, swaps panels and stores the type in
' grpRequestInfo.Tag. The email or phone button then validates the fields, merges the user's
' details into two setting files, rebuilds oCurLicense and sends or shows a request text built
' from it. Panels are switched by parking one at Left -20000 and placing the other at (12, 47),
' not by hiding them. Marker log files in two OEM folders record serials per sUIAppCode, and
' finding this code in either of them hides the trial activation button.
Imports CommonLibrary.modCommon
Imports System.Text
Imports System.IO

Partial Public Class fRegisterSimple
    Inherits System.Windows.Forms.Form

    'Variable declaration

#Region "   Private Functions   "
    ''' <summary>
    ''' Returns True only when first name, last name and email are non-empty. Otherwise it throws an
    ''' ApplicationException that lists each missing field upper-cased on its own line, so it never
    ''' returns False. For example, with last name and email empty the message is "Please enter
    ''' required fields:", then "LAST NAME", then "EMAIL". An empty order number first asks the user
    ''' and throws unless the answer is Yes.
    ''' </summary>
    Private Function ValidateFieldInput() As Boolean
        Try
            Dim lsMissingFields As New List(Of String)()
            With Me
                'First lets check the mandatory fields
                '    Complete the empty fields before sending the product from your personal information if available

                'Create use Company name if not provided
                If txRQCompany.Text.Length = 0 And (.txRQFirstName.Text.Length > 0 And .txRQLastName.Text.Length > 0) Then
                    ' The company becomes "First Last" only when it is empty and both names have
                    ' text. The lengths here are untrimmed, so names made only of spaces count as
                    ' present.
                    .txRQCompany.Text = .txRQFirstName.Text.Trim & " " & .txRQLastName.Text.Trim
                End If

                ' The order number is trimmed before the check, so spaces alone count as missing.
                If txRQOrder.Text.Trim.Length = 0 Then
                    Dim sMsgP1 As New Text.StringBuilder("Order# Missing" & vbCrLf & vbCrLf)
                    sMsgP1.Append("You left the Order# field empty." & vbCrLf & _
                                  "This could delay your registration order processin." & vbCrLf)
                    sMsgP1.Append("If you already paid for your license please click 'CANCEL' " & vbCrLf & _
                                  "and provide the Order#." & vbCrLf)
                    sMsgP1.Append("Otherwise click 'YES' to continue with your registration and you will be " & vbCrLf & _
                                  "contacted by our sales department." & vbCrLf & vbCrLf)
                    sMsgP1.Append("Do you want to continue with your registration?")
                    If MsgBox(sMsgP1.ToString(), MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "  *****  ORDER NUMBER MISSING  *****  ") <> MsgBoxResult.Yes Then
                        ' Cancelling ends the request here, before any setting file is written or
                        ' any request text is built.
                        Throw New ApplicationException("Operation Canceled By User (212)")
                    End If
                End If

                'Create use Last Name First Name for Company name if not provided
                If txRQCompany.Text.Length = 0 AndAlso (.txRQFirstName.Text.Length > 0 And .txRQLastName.Text.Length > 0) Then
                    .txRQCompany.Text = .txRQLastName.Text.Trim & " " & .txRQFirstName.Text.Trim
                End If
                ' These checks use the raw length, so a field holding only spaces passes here,
                ' although the save step later trims it and skips it.
                If .txRQFirstName.Text.Length = 0 Then lsMissingFields.Add("First Name")
                If .txRQLastName.Text.Length = 0 Then lsMissingFields.Add("Last Name")
                If .txRQEMail.Text.Length = 0 Then lsMissingFields.Add("EMail")
            End With

            Dim sbMI As New Text.StringBuilder("") 'Missing information StringBuilder
            ' The missing-fields message is only built and thrown when at least one field was
            ' added to the list above.
            If lsMissingFields.Count() > 0 Then
                sbMI.Append("Please enter required fields:")
                'VALIDATE AND REPORT BACK ELEMETNS MISSING
                For Each sField As String In lsMissingFields
                    sbMI.Append(vbCrLf)
                    sbMI.Append(sField.ToUpper())
                Next
                Throw New ApplicationException(sbMI.ToString())
            Else
                Return True
            End If


        Catch oExcept As Exception
            ' Every failure, including the user's cancel, reaches the calling click handler, which
            ' shows the message.
            Throw oExcept
        End Try
    End Function

    ''' <summary>
    ''' Returns to the current-info panel by moving the request panel off-screen and putting the
    ''' current panel at (12, 47), the spot the type buttons give the request panel. The two panels
    ''' therefore swap in place. Errors are ignored.
    ''' </summary>
    Private Sub cmdTPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTPrevious.Click
        Try
            With Me
                .grpRequestInfo.Left = -20000
                .grpCurrentInfo.Left = 12
                .grpCurrentInfo.Top = 47
            End With
        Catch oExcept As Exception
        End Try
    End Sub

    Private Sub cmdCTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCTrial.Click
        Try
            ' Reloads the request fields from oCurLicense and clears the order number before the
            ' panel is shown.
            FillRequestInfo()

            grpCurrentInfo.Left = -20000
            grpRequestInfo.Left = 12
            grpRequestInfo.Top = 47

            grpRequestInfo.Tag = "TRIAL"

            ' AndAlso short-circuits, so neither marker file is read when bAllowTrial is False.
            ' Both marker checks return True on any error, so a marker file that can't be read
            ' also hides the button.
            cmdActivateTrial.Visible = ((bAllowTrial) AndAlso (Not GetS32OEM) AndAlso (Not GetAppDataOEM()))

        Catch oExcept As Exception
            sbarExMsg.Text = oExcept.Message
        End Try
    End Sub


    ''' <summary>
    ''' Looks in %SystemRoot%\System32\OEM for a file named HashString of a fixed text plus ".log".
    ''' It returns True if any line, upper-cased, starts with sUIAppCode. A missing folder or file
    ''' gives False, and any exception gives True.
    ''' </summary>
    Private Function GetS32OEM() As Boolean
        Try
            Dim sOEMPath As String = Environment.GetEnvironmentVariable("SystemRoot") & "\System32\OEM"
            If Not IO.Directory.Exists(sOEMPath) Then Return False
            Dim sOEMFileName As String = HashString("QualaLor Inc") & ".log"
            Dim sOEMFile As String = sOEMPath & "\" & sOEMFileName
            If Not IO.File.Exists(sOEMFile) Then Return False

            ' Only the values of the returned dictionary are scanned; its integer keys are not
            ' used here.
            Dim dictFile As SortedDictionary(Of Integer, String) = ReadFileLines(sOEMFile, False, 0)

            'Check if the current software is installed on the computer
            For Each sLine As String In dictFile.Values
                ' Only the file line is upper-cased, so a match needs sUIAppCode to have no
                ' lower-case letters.
                If sLine.ToUpper.StartsWith(sUIAppCode) Then
                    Return True
                End If
            Next
            Return False
        Catch oExcept As Exception
            ' An error while reading is treated as if the marker were present.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Same test as GetS32OEM, but against the OEM subfolder of the common application data folder.
    ''' The trial button needs both checks to return False, so changes to the file name or the line
    ''' format must be made in both.
    ''' </summary>
    Private Function GetAppDataOEM() As Boolean
        Try
            Dim sOEMPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\OEM"
            If Not IO.Directory.Exists(sOEMPath) Then Return False
            Dim sOEMFileName As String = HashString("QualaLor Inc") & ".log"
            Dim sOEMFile As String = sOEMPath & "\" & sOEMFileName
            If Not IO.File.Exists(sOEMFile) Then Return False

            Dim dictFile As SortedDictionary(Of Integer, String) = ReadFileLines(sOEMFile, False, 0)

            'Check if the current software is installed on the computer
            For Each sLine As String In dictFile.Values
                If sLine.ToUpper.StartsWith(sUIAppCode) Then
                    Return True
                End If
            Next
            Return False
        Catch oExcept As Exception
            Return True
        End Try
    End Function



    ''' <summary>
    ''' Writes this application's marker line, which is sUIAppCode followed by each serial character
    ''' with "0" after it. For serial "AB7" the line is sUIAppCode &amp; "A0B070". Existing lines
    ''' equal to it, ignoring case, are dropped and the new line is appended last, so repeated calls
    ''' leave one copy while other applications' lines stay. Any failure is swallowed so
    ''' registration goes on.
    ''' </summary>
    Private Sub SetS32OEM(ByVal sSerial As String)
        Try
            Dim sOEMPath As String = Environment.GetEnvironmentVariable("SystemRoot") & "\System32\OEM"
            ' Creating or writing under the system folder can fail without administrator rights,
            ' and such failures end in the empty Catch.
            If Not IO.Directory.Exists(sOEMPath) Then IO.Directory.CreateDirectory(sOEMPath)
            Dim sOEMFileName As String = HashString("QualaLor Inc") & ".log"
            Dim sOEMFile As String = sOEMPath & "\" & sOEMFileName

            Dim sbCurLine As New StringBuilder(sUIAppCode)
            For i As Integer = 0 To sSerial.Length - 1
                ' sSerial(i) is a Char, and & joins it with "0" as text.
                sbCurLine.Append(sSerial(i) & "0")
            Next

            ' When the file is absent the dictionary stays empty, so the new file holds just the
            ' new line.
            Dim dictFile As New SortedDictionary(Of Integer, String)
            If IO.File.Exists(sOEMFile) Then
                dictFile = ReadFileLines(sOEMFile, False, 0)
            End If

            Dim sbNewFile As New StringBuilder("")

            For Each sLine As String In dictFile.Values
                ' Both sides are upper-cased, so only an exact duplicate of this line, ignoring
                ' case, is removed. Each kept line gets a CRLF.
                If Not sLine.ToUpper() = sbCurLine.ToString().ToUpper() Then
                    sbNewFile.Append(sLine & vbCrLf)
                End If
            Next
            ' The new line goes last with no trailing line break.
            sbNewFile.Append(sbCurLine)

            WriteTextFile(sOEMFile, sbNewFile.ToString(), True, 1)
        Catch oExcept As Exception
            'skip on oem file copy and let the registration to go on
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of SetS32OEM for the common application data OEM folder. Both write the same content
    ''' so that GetS32OEM and GetAppDataOEM give the same answer.
    ''' </summary>
    Private Sub SetAppDataOEM(ByVal sSerial As String)
        Try
            Dim sOEMPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\OEM"
            If Not IO.Directory.Exists(sOEMPath) Then IO.Directory.CreateDirectory(sOEMPath)
            Dim sOEMFileName As String = HashString("QualaLor Inc") & ".log"
            Dim sOEMFile As String = sOEMPath & "\" & sOEMFileName

            Dim sbCurLine As New StringBuilder(sUIAppCode)
            For i As Integer = 0 To sSerial.Length - 1
                sbCurLine.Append(sSerial(i) & "0")
            Next

            Dim dictFile As New SortedDictionary(Of Integer, String)
            If IO.File.Exists(sOEMFile) Then
                dictFile = ReadFileLines(sOEMFile, False, 0)
            End If

            Dim sbNewFile As New StringBuilder("")

            For Each sLine As String In dictFile.Values
                If Not sLine.ToUpper() = sbCurLine.ToString().ToUpper() Then
                    sbNewFile.Append(sLine & vbCrLf)
                End If
            Next
            sbNewFile.Append(sbCurLine)

            WriteTextFile(sOEMFile, sbNewFile.ToString(), True, 1)
        Catch oExcept As Exception
            'skip on oem file copy and let the registration to go on
        End Try
    End Sub


    ''' <summary>
    ''' Clears the status text and loads company, first name, last name and email from
    ''' oCurLicense.LicenseInfo. The order number is cleared and left empty, so each request starts
    ''' without one and triggers the missing-order prompt unless the user types it. Errors go to the
    ''' status bar.
    ''' </summary>
    Private Sub FillRequestInfo()
        Try
            Me.sbarExMsg.Text = ""
            Me.txRQCompany.Clear()
            Me.txRQCompany.Text = Me.oCurLicense.LicenseInfo.CompanyName
            Me.txRQFirstName.Clear()
            Me.txRQFirstName.Text = Me.oCurLicense.LicenseInfo.FirstName
            Me.txRQOrder.Clear()
            Me.txRQLastName.Clear()
            Me.txRQLastName.Text = Me.oCurLicense.LicenseInfo.LastName
            Me.txRQEMail.Clear()
            Me.txRQEMail.Text = Me.oCurLicense.LicenseInfo.EMail
        Catch oExcept As Exception
            Me.sbarExMsg.Text = oExcept.Message
        End Try
    End Sub

    ''' <summary>
    ''' Validates the fields and saves the entered details to LUInfo.bin in sAppPath and
    ''' pelroriaUInfo.bin in the parent of sAppPath. It then rebuilds oCurLicense, builds a
    ''' percent-encoded subject and body and passes them with the fixed address to OpenEmail. Any
    ''' error, including a validation or cancel exception, is shown in a message box and in the
    ''' status bar.
    ''' </summary>
    Private Sub fnCreateEMail(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTEMail.Click
        Try
            Dim bValidationPass As Boolean
            Dim oBtnClicked As Button = DirectCast(sender, Button)

            bValidationPass = ValidateFieldInput()

            If bValidationPass Then
                '    If the input is valid then lets go ahead with registration 
                Try
                    Dim sLUInfoFile, sUIFile As String

                    sLUInfoFile = sAppPath & "\LUInfo.bin"

                    sUIFile = Directory.GetParent(sAppPath).FullName & "\pelroriaUInfo.bin"

                    ' Only non-empty trimmed values are added, so a blank field never reaches the
                    ' setting files.
                    Dim dictPerUInfo As New Dictionary(Of String, String) 'Save user info
                    If txRQCompany.Text.Trim.Length > 0 Then dictPerUInfo.Add("company name", txRQCompany.Text.Trim)
                    If txRQFirstName.Text.Trim.Length > 0 Then dictPerUInfo.Add("first name", txRQFirstName.Text.Trim)
                    If txRQLastName.Text.Trim.Length > 0 Then dictPerUInfo.Add("last name", txRQLastName.Text.Trim)
                    If txRQEMail.Text.Trim.Length > 0 Then dictPerUInfo.Add("email", txRQEMail.Text.Trim)
                    If txRQOrder.Text.Trim.Length > 0 Then dictPerUInfo.Add("order number", txRQOrder.Text.Trim)

                    If sLUInfoFile.Length > 0 Then

                        ' Merge rule: a key missing from the file, or present with an empty value,
                        ' takes the new value, and any non-empty stored value is kept. For
                        ' example, if the file holds an empty "first name" and a filled "email",
                        ' and the user enters both, only the first name is written.
                        If File.Exists(sLUInfoFile) Then
                            Dim dictLUInfo As Dictionary(Of String, String) = ReadSettingBINFile(sLUInfoFile, "="c)
                            For Each kvpNew As KeyValuePair(Of String, String) In dictPerUInfo
                                If Not dictLUInfo.ContainsKey(kvpNew.Key) Then
                                    dictLUInfo.Add(kvpNew.Key, kvpNew.Value)
                                ElseIf dictLUInfo(kvpNew.Key).Length = 0 Then
                                    dictLUInfo(kvpNew.Key) = kvpNew.Value
                                End If
                            Next
                            'Set the Username and EMail information
                            WriteSettingBINFile(sLUInfoFile, dictLUInfo, "="c)
                        Else
                            'Set the current user information into LUInfo
                            WriteSettingBINFile(sLUInfoFile, dictPerUInfo, "="c)
                        End If
                    End If

                    ' Same merge, applied to the settings file in the parent folder.
                    If sUIFile.Length > 0 Then
                        If File.Exists(sUIFile) Then
                            Dim dictUInfo As Dictionary(Of String, String) = ReadSettingBINFile(sUIFile, "="c)
                            For Each kvpNew As KeyValuePair(Of String, String) In dictPerUInfo
                                If Not dictUInfo.ContainsKey(kvpNew.Key) Then
                                    dictUInfo.Add(kvpNew.Key, kvpNew.Value)
                                ElseIf dictUInfo(kvpNew.Key).Length = 0 Then
                                    dictUInfo(kvpNew.Key) = kvpNew.Value
                                End If
                            Next
                            'Set the Username and EMail information
                            WriteSettingBINFile(sUIFile, dictUInfo, "="c)
                        Else
                            'Set the current user information
                            WriteSettingBINFile(sUIFile, dictPerUInfo, "="c)
                        End If
                    End If

                Catch oExcept As Exception

                End Try
                ' Save failures are swallowed by the inner Catch, so the request still proceeds.
                ' The new clsVelbeVel keeps RegPath and AppPath and passes two empty strings. The
                ' request text below reads name, email, serial and address from this new object's
                ' LicenseInfo, not from the text boxes. Only the order number and comments come
                ' straight from the form.
                Me.oCurLicense = New clsVelbeVel(Me.oCurLicense.RegPath, Me.oCurLicense.AppPath, "", "")

                Dim sEMail As String = "register@licensing-desk.example"
                Dim sSubject As String = Me.sAppName & " - License request " & Now().ToString()
                Dim sMessage As Text.StringBuilder
                sMessage = New Text.StringBuilder("Software registration request (")
                Dim sCPName As String = My.Computer.Name
                ' One byte per character of the computer name. If a character's Asc value exceeds
                ' 255, CByte throws, and the request stops with that message.
                Dim bBytes(sCPName.Length - 1) As Byte
                For i As Integer = 0 To sCPName.Length - 1
                    bBytes(i) = CByte(Asc(sCPName(i)))
                Next
                ' The string from fnBytesToString follows WStationID inside the parentheses of the
                ' request header.
                Dim sCpIdB64 As String = fnBytesToString(bBytes)

                sMessage.Append(Me.oCurLicense.LicenseInfo.WStationID & sCpIdB64)
                sMessage.Append(")")
                ' "%0A" is a percent-encoded line feed, and the body stays in this encoded form up
                ' to OpenEmail.
                sMessage.Append("%0A")
                sMessage.Append("%0A")
                sMessage.Append("License Type: ")
                ' The Tag is set by the three type buttons. Without it, the License Type line
                ' stays blank.
                If Not IsNothing(Me.grpRequestInfo.Tag) Then
                    sMessage.Append(Me.grpRequestInfo.Tag.ToString())
                End If
                sMessage.Append("%0A")
                sMessage.Append("Application Name: ")
                sMessage.Append(Me.sAppName)
                sMessage.Append("%0A")
                sMessage.Append("Version: ")
                ' Four-part version, for example 2.1.0.15.
                sMessage.Append(My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString() & "." & My.Application.Info.Version.Build.ToString() & "." & My.Application.Info.Version.Revision.ToString())
                sMessage.Append("%0A")
                sMessage.Append("Serial Number: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.SerialNO)
                sMessage.Append("%0A")
                sMessage.Append("Order Number: ")
                sMessage.Append(Me.txRQOrder.Text.Trim())
                sMessage.Append("%0A")
                sMessage.Append("Company Name: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.CompanyName)
                sMessage.Append("%0A")
                sMessage.Append("User Name: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.User)
                sMessage.Append("%0A")
                sMessage.Append("User EMail: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.EMail)
                sMessage.Append("%0A")
                sMessage.Append("Address: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.Address01)
                sMessage.Append("%0A")
                sMessage.Append("City: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.City)
                sMessage.Append("%0A")
                sMessage.Append("State: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.State)
                sMessage.Append("%0A")
                sMessage.Append("Zip: ")
                sMessage.Append(Me.oCurLicense.LicenseInfo.Zip)
                sMessage.Append("%0A")
                ' The Phone and Website labels are left without values in the email body, while
                ' the phone-registration text fills them from LicenseInfo.
                sMessage.Append("Phone: ")
                sMessage.Append("%0A")
                sMessage.Append("Website: ")
                sMessage.Append("%0A")
                sMessage.Append("%0A")
                sMessage.Append("Comments: ")
                sMessage.Append(Me.txRQComments.Text)
                sMessage.Append("%0A")
                ' LMatrix is placed on its own line after its label.
                sMessage.Append("LMatrix: ")
                sMessage.Append("%0A")
                sMessage.Append(Me.oCurLicense.LicenseInfo.LMatrix)
                sMessage.Append("%0A")

                ' Only spaces become %20; every other character is passed to OpenEmail as typed.
                sEMail = sEMail.Replace(" ", "%20")
                sSubject = sSubject.Replace(" ", "%20")
                ' Encoding runs after the body is built, and the "%0A" markers contain no spaces,
                ' so they are left as they are.
                Dim sBody As String = sMessage.ToString().Replace(" ", "%20")

                OpenEmail(sEMail, sSubject, sBody)
            Else
                Throw New ApplicationException("Data entry validation failed (471)")
            End If
        Catch oExcept As Exception
            ' The error is shown both as a modal box and in the status bar.
            MsgBox(oExcept.Message)
            sbarExMsg.Text = oExcept.Message
        End Try
    End Sub

    ''' <summary>
    ''' Same panel swap and field reload as the trial button, with the PRO tag. The trial activation
    ''' button's visibility is not changed here, and errors are ignored.
    ''' </summary>
    Private Sub cmdCPRO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCPRO.Click
        Try
            FillRequestInfo()

            grpCurrentInfo.Left = -20000
            grpRequestInfo.Left = 12
            grpRequestInfo.Top = 47

            grpRequestInfo.Tag = "PRO"
        Catch oExcept As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same validation and save steps as the email path. It then fills an fTxtMsg dialog
    ''' with four formatted parts: a red heading with the phone number, black instructions, a blue
    ''' underlined address and the plain request text. Save is enabled and a timestamped file name
    ''' is suggested.
    ''' </summary>
    Private Sub fnPhoneRegistration(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTPhone.Click
        Try
            Me.sbarExMsg.Text = ""
            ' The dialog is created before validation, so the Dispose after the If runs whether or
            ' not it was shown, unless an exception skips it.
            Dim oFTxtMsg As New fTxtMsg
            If ValidateFieldInput() Then
                '    If the input is valid then lets go ahead with registration 
                Try
                    Dim sLUInfoFile, sUIFile As String

                    sLUInfoFile = sAppPath & "\LUInfo.bin"

                    sUIFile = Directory.GetParent(sAppPath).FullName & "\pelroriaUInfo.bin"

                    Dim dictPerUInfo As New Dictionary(Of String, String) 'Save user info
                    If txRQCompany.Text.Trim.Length > 0 Then dictPerUInfo.Add("company name", txRQCompany.Text.Trim)
                    If txRQFirstName.Text.Trim.Length > 0 Then dictPerUInfo.Add("first name", txRQFirstName.Text.Trim)
                    If txRQLastName.Text.Trim.Length > 0 Then dictPerUInfo.Add("last name", txRQLastName.Text.Trim)
                    If txRQEMail.Text.Trim.Length > 0 Then dictPerUInfo.Add("email", txRQEMail.Text.Trim)
                    If txRQOrder.Text.Trim.Length > 0 Then dictPerUInfo.Add("order number", txRQOrder.Text.Trim)

                    If sLUInfoFile.Length > 0 Then

                        If File.Exists(sLUInfoFile) Then
                            Dim dictLUInfo As Dictionary(Of String, String) = ReadSettingBINFile(sLUInfoFile, "="c)
                            For Each kvpNew As KeyValuePair(Of String, String) In dictPerUInfo
                                If Not dictLUInfo.ContainsKey(kvpNew.Key) Then
                                    dictLUInfo.Add(kvpNew.Key, kvpNew.Value)
                                ElseIf dictLUInfo(kvpNew.Key).Length = 0 Then
                                    dictLUInfo(kvpNew.Key) = kvpNew.Value
                                End If
                            Next
                            'Set the Username and EMail information
                            WriteSettingBINFile(sLUInfoFile, dictLUInfo, "="c)
                        Else
                            'Set the current user information into LUInfo
                            WriteSettingBINFile(sLUInfoFile, dictPerUInfo, "="c)
                        End If
                    End If

                    If sUIFile.Length > 0 Then
                        If File.Exists(sUIFile) Then
                            Dim dictUInfo As Dictionary(Of String, String) = ReadSettingBINFile(sUIFile, "="c)
                            For Each kvpNew As KeyValuePair(Of String, String) In dictPerUInfo
                                If Not dictUInfo.ContainsKey(kvpNew.Key) Then
                                    dictUInfo.Add(kvpNew.Key, kvpNew.Value)
                                ElseIf dictUInfo(kvpNew.Key).Length = 0 Then
                                    dictUInfo(kvpNew.Key) = kvpNew.Value
                                End If
                            Next
                            'Set the Username and EMail information
                            WriteSettingBINFile(sUIFile, dictUInfo, "="c)
                        Else
                            'Set the current user information
                            WriteSettingBINFile(sUIFile, dictPerUInfo, "="c)
                        End If
                    End If

                Catch oExcept As Exception

                End Try
                Me.oCurLicense = New clsVelbeVel(Me.oCurLicense.RegPath, Me.oCurLicense.AppPath, "", "")
                Dim sbMsg As StringBuilder
                sbMsg = New StringBuilder(vbCrLf)
                sbMsg.Append("To request a registration key call: (555) 010-4477")
                sbMsg.Append(vbCrLf)
                sbMsg.Append(vbCrLf)

                oFTxtMsg.cmdSave.Visible = True
                oFTxtMsg.Text = "QualaLor - SOFTWARE REGISTRATION"
                oFTxtMsg.txtMessage.Text = sbMsg.ToString()
                ' Each part is appended, then selected from iMsgCrtIndex (the text length before
                ' appending) for the part's length, and its font and colour are set. The first
                ' part starts at 0 and is bold 12-point dark red.
                Dim iMsgCrtIndex As Integer = 0
                Dim iLength As Integer = sbMsg.Length
                oFTxtMsg.txtMessage.Select(iMsgCrtIndex, iLength)
                oFTxtMsg.txtMessage.SelectionFont = New Font("Verdana", 12, FontStyle.Bold)
                oFTxtMsg.txtMessage.SelectionColor = Color.DarkRed
                ' The next start offset comes from the control's text length, not from the
                ' builder.
                iMsgCrtIndex = oFTxtMsg.txtMessage.Text.Length

                sbMsg = New StringBuilder("Please keep this form open to provide us with the necessary information.")
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Alternatively you can copy the text bellow (or save as text file), paste it in an email and send it to ")
                iLength = sbMsg.Length
                oFTxtMsg.txtMessage.AppendText(sbMsg.ToString())
                oFTxtMsg.txtMessage.Select(iMsgCrtIndex, iLength)
                oFTxtMsg.txtMessage.SelectionFont = New Font("Verdana", 10, FontStyle.Bold)
                oFTxtMsg.txtMessage.SelectionColor = Color.Black
                iMsgCrtIndex = oFTxtMsg.txtMessage.Text.Length

                ' The address part is underlined in blue so that it looks like a link.
                sbMsg = New StringBuilder("register@licensing-desk.example")
                sbMsg.Append(vbCrLf)
                iLength = sbMsg.Length
                oFTxtMsg.txtMessage.AppendText(sbMsg.ToString())
                oFTxtMsg.txtMessage.Select(iMsgCrtIndex, iLength)
                oFTxtMsg.txtMessage.SelectionFont = New Font("Verdana", 10, FontStyle.Underline)
                oFTxtMsg.txtMessage.SelectionColor = Color.Blue
                iMsgCrtIndex = oFTxtMsg.txtMessage.Text.Length

                ' This block carries the same fields as the email body, but with real line breaks.
                ' It also fills Phone and Website from LicenseInfo.
                sbMsg = New StringBuilder(vbCrLf)
                sbMsg.Append(vbCrLf)
                sbMsg.Append(Me.sAppName)
                sbMsg.Append(" - Software registration request (")
                Dim sCPName As String = My.Computer.Name
                Dim bBytes(sCPName.Length - 1) As Byte
                For i As Integer = 0 To sCPName.Length - 1
                    bBytes(i) = CByte(Asc(sCPName(i)))
                Next
                Dim sCpIdB64 As String = fnBytesToString(bBytes)

                sbMsg.Append(Me.oCurLicense.LicenseInfo.WStationID & sCpIdB64)
                sbMsg.Append(")")
                sbMsg.Append(vbCrLf)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("License Type: ")
                If Not IsNothing(Me.grpRequestInfo.Tag) Then
                    sbMsg.Append(Me.grpRequestInfo.Tag.ToString())
                End If
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Application Name: ")
                sbMsg.Append(Me.sAppName)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Version: ")
                sbMsg.Append(My.Application.Info.Version.Major.ToString() & "." & My.Application.Info.Version.Minor.ToString() & "." & My.Application.Info.Version.Build.ToString() & "." & My.Application.Info.Version.Revision.ToString())
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Serial Number: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.SerialNO)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Order Number: ")
                sbMsg.Append(Me.txRQOrder.Text.Trim())
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Company Name: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.CompanyName)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("User Name: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.User)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("User EMail: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.EMail)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Address: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.Address01)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("City: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.City)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("State: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.State)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Zip: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.Zip)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Phone: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.Phone)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Website: ")
                sbMsg.Append(Me.oCurLicense.LicenseInfo.WebPage)
                sbMsg.Append(vbCrLf)
                sbMsg.Append("Comments: ")
                sbMsg.Append(vbTab)
                ' Continuation lines of the comments get two tabs so that they line up under the
                ' first line. For "a" CRLF "b" this gives "Comments: " & vbTab & "a" & vbCrLf &
                ' vbTab & vbTab & "b".
                sbMsg.Append(Me.txRQComments.Text.Replace(vbCrLf, vbCrLf & vbTab & vbTab))
                sbMsg.Append(vbCrLf)
                sbMsg.Append("LMatrix: ")

                sbMsg.Append(Me.oCurLicense.LicenseInfo.LMatrix)
                sbMsg.Append(vbCrLf)

                iLength = sbMsg.Length
                oFTxtMsg.txtMessage.AppendText(sbMsg.ToString())
                oFTxtMsg.txtMessage.Select(iMsgCrtIndex, iLength)
                oFTxtMsg.txtMessage.SelectionFont = New Font("Verdana", 10, FontStyle.Regular)
                oFTxtMsg.txtMessage.SelectionColor = Color.Black
                iMsgCrtIndex = oFTxtMsg.txtMessage.Text.Length

                ' The yyyyMMddHHmmss stamp adds 14 digits, so requests made in different seconds
                ' get distinct file names.
                oFTxtMsg.sSaveFileName = Me.sAppName & "_License request_" & Now.ToString("yyyyMMddHHmmss") & ".txt"
                ' Modal: this handler waits here until the user closes the dialog.
                oFTxtMsg.ShowDialog()
            End If
            oFTxtMsg.Dispose()
        Catch oExcept As Exception
            MsgBox(oExcept.Message)
            sbarExMsg.Text = oExcept.Message
        End Try
    End Sub

    ''' <summary>
    ''' Same panel swap and field reload as the other type buttons, tagged TIME LIMITED. Errors are
    ''' ignored.
    ''' </summary>
    Private Sub cmdCTL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCTL.Click
        Try
            FillRequestInfo()

            grpCurrentInfo.Left = -20000
            grpRequestInfo.Left = 12
            grpRequestInfo.Top = 47

            grpRequestInfo.Tag = "TIME LIMITED"

        Catch oExcept As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs for a change on any of the three options. Each continue button is visible only while
    ''' its own option is checked. When the selection moves from one option to another, the handler
    ''' may run once per changed option, and the last run sets the final visibility.
    ''' </summary>
    Private Sub fnSelectLicenseType(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPro.CheckedChanged, optTrial.CheckedChanged, optTL.CheckedChanged
        Try
            Me.cmdCTL.Visible = Me.optTL.Checked
            Me.cmdCTrial.Visible = Me.optTrial.Checked
            Me.cmdCPRO.Visible = Me.optPro.Checked
        Catch oExcept As Exception
        End Try
    End Sub

#End Region

End Class
