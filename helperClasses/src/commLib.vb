' Shared helpers for reading and writing the Windows registry, picking a free numbered file name,
' MD5 hashing of strings and files, saving images in several formats and opening addresses or
' mailto links through the shell. The class keeps no state. Each registry function first calls
' OpenKeyRoot, which turns a hive code and a 32/64-bit flag into a base key, and then opens the
' sub-key from there. MD5HashFile formats its digest through BytesToString, and OpenEmail builds a
' mailto address and starts it through ShellOpen. Most methods catch every error and answer False
' or an empty string, while OpenKeyRoot, RegKeyCreate, NextFileName and ShellOpen let errors reach
' the caller.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System
Imports System.Text
Imports EXIF_Helper.Drawing

Public Class commLib


    ''' <summary>
    ''' Hive codes passed as iHive. OpenKeyRoot accepts only these five values, and any other number
    ''' makes it throw.
    ''' </summary>
    Public Const prREG_CLASS_ROOT As Int32 = &H5F8  '1528
	Public Const prREG_CURRENT_USER As Int32 = &H602   '1538
	Public Const prREG_LOCAL_MACHINE As Int32 = &H60C   '1548
	Public Const prREG_USERS As Int32 = &H616   '1558
    Public Const prREG_CURRENT_CONFIG As Int32 = &H620  '1568

    ''' <summary>
    ''' The hive codes above under the names the program uses.
    ''' </summary>
    Public Enum HKEY As Int32
        ''' <summary>
        ''' The only member, so HKEY.HKEY_LOCAL_MACHINE converts to 1548 and can be passed wherever
        ''' an iHive is expected.
        ''' </summary>
        HKEY_LOCAL_MACHINE = prREG_LOCAL_MACHINE
    End Enum


    ''' <summary>
    ''' Writes a string value under an existing sub-key and answers True, or False on any failure,
    ''' including a bad hive, a missing sub-key or a refused write.
    ''' </summary>
    Public Shared Function RegValueWrite(ByVal iHive As Int32, ByVal sKeyPath As String, ByVal sValueName As String, ByVal sValue As String, ByVal bIs64 As Boolean) As Boolean
        Try
            Dim oKey As Microsoft.Win32.RegistryKey = OpenKeyRoot(bIs64, iHive)
            ' The sub-key is opened writable but never created. If it is missing, OpenSubKey
            ' returns Nothing, the next call throws and the function returns False, so
            ' RegKeyCreate has to run first for new keys.
            oKey = oKey.OpenSubKey(sKeyPath, True)
            'If we're updating an existing value perform a sanity check on the value type
            If Not IsNothing(oKey.GetValue(sValueName)) Then
                ' An existing value of another kind, such as a DWORD, is refused rather than
                ' replaced by a string.
                If Not oKey.GetValueKind(sValueName) = Microsoft.Win32.RegistryValueKind.String Then
                    oKey.Close()
                    Throw New ApplicationException("Invalid registry value Type.")
                End If
            End If
            ' Passing a String makes SetValue store a string value, and a name that is not there
            ' yet is created.
            oKey.SetValue(sValueName, sValue)
            If Not IsNothing(oKey) Then oKey.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Maps one of the five hive codes to its base key. bIs64 picks the 64-bit or the 32-bit
    ''' registry view, so the same path can reach different keys depending on this flag.
    ''' </summary>
    Private Shared Function OpenKeyRoot(ByVal bIs64 As Boolean, ByVal ihive As Int32) As Microsoft.Win32.RegistryKey
        Try
            Select Case ihive
                Case prREG_CLASS_ROOT
                    If bIs64 Then
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.ClassesRoot, Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.ClassesRoot, Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_CURRENT_USER
                    If bIs64 Then
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentUser, Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_LOCAL_MACHINE
                    If bIs64 Then
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_USERS
                    If bIs64 Then
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.Users, Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.Users, Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case prREG_CURRENT_CONFIG
                    If bIs64 Then
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentConfig, Microsoft.Win32.RegistryView.Registry64)
                    Else
                        Return Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.CurrentConfig, Microsoft.Win32.RegistryView.Registry32)
                    End If
                Case Else
                    Throw New ApplicationException("Invalid Hive argument.")
            End Select
        Catch ex As Exception
            ' Errors are passed on, and each caller decides whether to swallow them.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the value as text, or an empty string when the hive, sub-key or value is missing, so
    ''' an empty answer cannot tell "absent" from "empty".
    ''' </summary>
    Public Shared Function RegValueRead(ByVal iHive As Int32, ByVal sKeyPath As String, ByVal sValueName As String, ByVal bIs64 As Boolean) As String
        Try
            Dim oKey As Microsoft.Win32.RegistryKey = OpenKeyRoot(bIs64, iHive)
            If IsNothing(oKey) Then Throw New ApplicationException("Unable to open registry key (107)")
            ' The sub-key is opened read-only, so a key the caller can only read is still read.
            oKey = oKey.OpenSubKey(sKeyPath)
            If IsNothing(oKey) Then Throw New ApplicationException("Unable to open registry sub-key (109)")
            ' A missing value makes GetValue return Nothing and ToString throw, which ends in the
            ' catch. Non-string kinds come back as their ToString text, so a DWORD of 5 gives "5".
            Dim l_RetVal As String = oKey.GetValue(sValueName).ToString()
            oKey.Close()
            Return l_RetVal
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Answers True only when the sub-key can be opened for reading in the chosen view.
    ''' </summary>
    Public Shared Function RegKeyExists(ByVal iHive As Int32, ByVal sKeyPath As String, ByVal bIs64 As Boolean) As Boolean
        Try
            Dim bReturn As Boolean = False
            Dim oKey As Microsoft.Win32.RegistryKey = OpenKeyRoot(bIs64, iHive)
            oKey = oKey.OpenSubKey(sKeyPath)
            bReturn = Not IsNothing(oKey)
            ' When the sub-key is missing, oKey is Nothing here and Close throws, so the catch
            ' returns False, which is the same answer.
            oKey.Close()
            Return bReturn
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Creates the sub-key, or opens it if it is already there, and returns True. Unlike the other
    ''' registry helpers, it passes errors such as a bad hive or denied access on to the caller.
    ''' </summary>
    Public Shared Function RegKeyCreate(ByVal iHive As Int32, ByVal sKeyPath As String, ByVal bIs64 As Boolean) As Boolean
        Try
            Dim bReturn As Boolean = False
            Dim oKey As Microsoft.Win32.RegistryKey = OpenKeyRoot(bIs64, iHive)
            oKey = oKey.CreateSubKey(sKeyPath)
            bReturn = Not IsNothing(oKey)
            If Not IsNothing(oKey) Then oKey.Close()
            Return bReturn
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' True only when both the sub-key and the named value exist. A value holding an empty string
    ''' still counts, because GetValue returns "" rather than Nothing.
    ''' </summary>
    Public Shared Function RegVelueExists(ByVal iHive As Int32, ByVal sKeyPath As String, ByVal sValueName As String, ByVal bIs64 As Boolean) As Boolean
        Try
            Dim bRetVal As Boolean = False
            Dim oKey As Microsoft.Win32.RegistryKey = OpenKeyRoot(bIs64, iHive)
            oKey = oKey.OpenSubKey(sKeyPath)
            ' AndAlso stops at a missing sub-key, so GetValue is never called on Nothing.
            bRetVal = Not IsNothing(oKey) AndAlso Not IsNothing(oKey.GetValue(sValueName))
            If Not IsNothing(oKey) Then oKey.Close()
            Return bRetVal
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the first name of the form base + number + extension that is not on disk, counting up
    ''' from iStartSuffix. sExt must carry its own dot. For folder C:\pics, base "img", ext ".jpg"
    ''' and start 1, it tries C:\pics\img001.jpg, then img002.jpg, and so on.
    ''' </summary>
    Public Shared Function NextFileName(ByVal sFolder As String, ByVal sBaseName As String, ByVal sExt As String, ByVal iStartSuffix As Integer) As String
        Try
            Dim l_RetVal As String = ""
            Dim iNumberSuffix As Integer = iStartSuffix
            ' The "000" format pads to at least three digits, so 7 gives "007" while 1000 gives
            ' "1000".
            l_RetVal = Path.Combine(sFolder, sBaseName + iNumberSuffix.ToString("000") + sExt)
            While File.Exists(l_RetVal)
                iNumberSuffix += 1
                l_RetVal = Path.Combine(sFolder, sBaseName + iNumberSuffix.ToString("000") + sExt)
                ' The check comes after the increment, so the search stops with an error once it
                ' would try 10001. A first name that is free is returned even when iStartSuffix is
                ' already above 10000.
                If iNumberSuffix > 10000 Then Throw New ApplicationException("File Name Suffix Exeeded 10,000 (506)")
            End While
            ' Doubled backslashes are collapsed while keeping a leading UNC pair. For
            ' "\\srv\share\\a001.jpg", Substring(1) gives "\srv\share\\a001.jpg", Replace gives
            ' "\srv\share\a001.jpg", and the added "\" restores "\\srv\share\a001.jpg".
            If l_RetVal.StartsWith("\\") Then Return "\" & l_RetVal.Substring(1).Replace("\\", "\")
            Return l_RetVal.Replace("\\", "\")
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns the MD5 digest of the UTF-8 bytes of sBase as 32 uppercase hex characters, or an
    ''' empty string on failure.
    ''' </summary>
    Public Shared Function HashString(ByVal sBase As String) As String
        Try


            ' Empty or whitespace-only input gives an empty string, and Nothing makes Trim throw,
            ' which also ends as an empty string. Other input is hashed untrimmed, so " a" and "a"
            ' differ.
            If sBase.Trim.Length = 0 Then Return ""
            Dim oMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
            Dim oUtf8 As New System.Text.UTF8Encoding
            Dim sb As New StringBuilder
            Try
                Dim bytes As Byte() = oMD5.ComputeHash(oUtf8.GetBytes(sBase))
                sb = New StringBuilder(bytes.Length)
                For ci As Integer = 0 To bytes.Length - 1
                    ' "X2" writes each of the 16 digest bytes as two uppercase hex digits.
                    sb.Append(bytes(ci).ToString("X2"))
                Next
                Return sb.ToString
            Catch ex As Exception
                Return ""
            End Try
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Hashes the file's contents while streaming it read-only and returns lowercase hex, or an
    ''' empty string if the file cannot be opened or read.
    ''' </summary>
    Public Shared Function MD5HashFile(ByVal sPath As String) As String
        Dim oMD5 As New System.Security.Cryptography.MD5CryptoServiceProvider
        Dim bytes() As Byte = New Byte() {}
        Dim oStream As Stream
        Try
            oStream = New FileStream(sPath, FileMode.Open, FileAccess.Read)
            bytes = oMD5.ComputeHash(oStream)
            oStream.Close()
            oStream = Nothing
            oMD5 = Nothing

            ' BytesToString gives uppercase hex, and ToLower turns it into the lowercase form,
            ' unlike HashString, which stays uppercase.
            Return BytesToString(bytes).ToLower

        Catch ex As Exception
            If Not IsNothing(oStream) Then oStream.Close()
            oStream = Nothing
            oMD5 = Nothing
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Two uppercase hex digits per byte, so {&amp;H0A, &amp;HFF} gives "0AFF". An empty array
    ''' gives an empty string, and Nothing ends in the catch with an empty string.
    ''' </summary>
    Public Shared Function BytesToString(ByVal aSource() As Byte) As String
        Try

            Dim sb As New StringBuilder("")

            For ci As Integer = 0 To aSource.Length - 1
                sb.Append(aSource(ci).ToString("X2"))
            Next

            Return sb.ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Re-encodes an image file as JPEG at sTarget with the given quality and returns sTarget, or
    ''' an empty string on any failure.
    ''' </summary>
    Public Shared Function SaveAsJPEG(ByVal sSource As String, ByVal sTarget As String, Optional ByVal iQuality As Integer = 100) As String
        Try
            Using loBMP As FileStream = File.Open(sSource, FileMode.Open, IO.FileAccess.Read)

            ' The source stream stays open until the bitmap is disposed, because GDI+ reads from
            ' it for the bitmap's whole life. Leaving the Using blocks through the Return disposes
            ' the bitmap first and then the stream.
            Using bm As Bitmap = System.Drawing.Image.FromStream(loBMP, False, False)

            Dim codecs() As ImageCodecInfo = ImageCodecInfo.GetImageEncoders()

            ' The encoder is taken by position, as the second entry GetImageEncoders returns, and
            ' the quality is handed to it as a Long.
            Dim ci As ImageCodecInfo = codecs(1)
            Dim ep As New EncoderParameters(1)
            ep.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(iQuality))
            bm.Save(sTarget, ci, ep)

            Return sTarget
            End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Writes a copy of imgSource with the position-1 encoder and the given quality. An empty
    ''' target or an existing file with bReplace False ends as an empty string, and with bReplace
    ''' True the old file is deleted first.
    ''' </summary>
    Public Shared Function SaveAsJPEG(ByVal imgSource As Image, ByVal sTarget As String, ByVal bReplace As Boolean, Optional ByVal iQuality As Integer = 100) As String
        Try
            If sTarget.Length = 0 Then Throw New ApplicationException("Invalid Target Path Passed (332)")
            ' Saving a clone leaves the caller's image untouched and still owned by the caller.
            Using bm As Bitmap = imgSource.Clone
            If File.Exists(sTarget) Then
                If bReplace Then
                    File.Delete(sTarget)
                Else
                    Throw New ApplicationException("File already exists (338)")
                End If
            End If
            Dim codecs() As ImageCodecInfo = ImageCodecInfo.GetImageEncoders()
            Dim ci As ImageCodecInfo = codecs(1)
            Dim ep As New EncoderParameters(1)
            ep.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, CLng(iQuality))
            bm.Save(sTarget, ci, ep)
            bm.Dispose()
            Return sTarget
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Saves a clone of imgSource as PNG without checking for an existing file. It returns sTarget
    ''' on success and an empty string on failure.
    ''' </summary>
    Public Shared Function SaveAsPNG(ByVal imgSource As Image, ByVal sTarget As String) As String
        Try
            Using bm As Bitmap = imgSource.Clone
            bm.Save(sTarget, Imaging.ImageFormat.Png)
            bm.Dispose()
            Return sTarget
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Saves the caller's image itself as PNG, with the same empty-target and replace rules as the
    ''' image overload of SaveAsJPEG.
    ''' </summary>
    Public Shared Function SaveAsPNG(ByVal imgSource As Image, ByVal sTarget As String, ByVal bReplace As Boolean) As String
        Try
            If sTarget.Length = 0 Then Throw New ApplicationException("Invalid Target Path Passed (370)")
            If File.Exists(sTarget) Then
                If bReplace Then
                    File.Delete(sTarget)
                Else
                    Throw New ApplicationException("File already exists (376)")
                End If
            End If
            imgSource.Save(sTarget, Imaging.ImageFormat.Png)
            Return sTarget
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same replace rules as SaveAsPNG with bReplace, writing in BMP format.
    ''' </summary>
    Public Shared Function SaveAsBMP(ByVal imgSource As Image, ByVal sTarget As String, ByVal bReplace As Boolean) As String
        Try
            If sTarget.Length = 0 Then Throw New ApplicationException("Invalid Target Path Passed (389)")
            If File.Exists(sTarget) Then
                If bReplace Then
                    File.Delete(sTarget)
                Else
                    Throw New ApplicationException("File already exists (395)")
                End If
            End If
            imgSource.Save(sTarget, Imaging.ImageFormat.Bmp)
            Return sTarget
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Same replace rules as SaveAsPNG with bReplace, asking GDI+ for the WMF format.
    ''' </summary>
    Public Shared Function SaveAsWMF(ByVal imgSource As Image, ByVal sTarget As String, ByVal bReplace As Boolean) As String
        Try
            If sTarget.Length = 0 Then Throw New ApplicationException("Invalid Target Path Passed (408)")
            If File.Exists(sTarget) Then
                If bReplace Then
                    File.Delete(sTarget)
                Else
                    Throw New ApplicationException("File already exists (414)")
                End If
            End If
            imgSource.Save(sTarget, Imaging.ImageFormat.Wmf)
            Return sTarget
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same replace rules as SaveAsPNG with bReplace, writing in TIFF format.
    ''' </summary>
    Public Shared Function SaveAsTIFF(ByVal imgSource As Image, ByVal sTarget As String, ByVal bReplace As Boolean) As String
        Try
            If sTarget.Length = 0 Then Throw New ApplicationException("Invalid Target Path Passed (427)")
            If File.Exists(sTarget) Then
                If bReplace Then
                    File.Delete(sTarget)
                Else
                    Throw New ApplicationException("File already exists (433)")
                End If
            End If
            imgSource.Save(sTarget, Imaging.ImageFormat.Tiff)
            Return sTarget
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Hands a web address, mailto or file to the shell as Process.Start does. Mono never hands
    ''' it on to xdg-open, so there xdg-open is started directly. Errors go to the caller.
    ''' </summary>
    Public Shared Function ShellOpen(ByVal sTarget As String) As Process
        Try
            Return Process.Start(sTarget)
        Catch ex As System.ComponentModel.Win32Exception When Environment.OSVersion.Platform = PlatformID.Unix
            ' The quotes keep a target with spaces together as one argument to xdg-open.
            Return Process.Start("xdg-open", Chr(34) & sTarget & Chr(34))
        End Try
    End Function

    ''' <summary>
    ''' Opens the default mail client with a prepared message and returns True, or False when the
    ''' address cannot be built or the launch looks failed. A Subject or Body of Nothing compares
    ''' equal to "" and is left out.
    ''' </summary>
    Public Shared Function OpenEmail(ByVal EmailAddress As String, ByVal Subject As String, ByVal Body As String) As Boolean
        Try
            Dim bReturn As Boolean = True
            Dim uri As String = ""

            '-- build the email
            uri = EmailAddress

            '-- make sure the mailto is there
            If Not uri.ToLower.StartsWith("mailto:") Then uri = "mailto:" & uri

            '-- add the subject
            If Subject <> "" Then uri = uri & "?subject=" & System.Uri.EscapeDataString(Subject)

            '-- add the body
            If Body <> "" Then
                uri = uri & CStr(IIf(Subject = "", "?", "&"))
                uri = uri & "body=" & System.Uri.EscapeDataString(Body)
            End If

            '-- load in default email client
            Try
                Dim myProcess As Process = ShellOpen(uri)
                ' A short pause before the process is inspected.
                Threading.Thread.Sleep(100)
                ' Under Mono the process is xdg-open, which answers non-zero when no mail client takes the mailto.
                If myProcess.Id < 1 OrElse (Environment.OSVersion.Platform = PlatformID.Unix AndAlso myProcess.WaitForExit(2000) AndAlso myProcess.ExitCode <> 0) Then
                    bReturn = False
                End If
            Catch ex As Exception
                bReturn = False
            End Try

            Return bReturn
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
