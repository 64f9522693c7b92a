' LICENCE STAND-IN. This class stands in for the maker's licence library (key validation and trial
' activation), which this project does not have. It reads what is stored only to show it: the
' "License Key" and "Time Limited Serial Number" values under RegPath and the user details that the
' dialogs save (UInfo.bin, LUInfo.bin, pelroriaUInfo.bin). It always reports the unlicensed level
' (LicenseType DEMO = eLicType.Locked) with 0 days left, refuses every key and every trial, and no
' key, date, setting, environment variable or file makes it accept.
Imports CommonLibrary.modCommon

''' <summary>
''' Licence levels as the dialogs compare them.
''' </summary>
Public Enum LicenseType As Integer
    DEMO = 0
    PRO = 1
    TRIAL = 3
    TIMELIMITED = 5
    PROPLUS = 7
End Enum

Public Class clsVelbeVel

    Public Enum eLicType As Integer
        Locked = 0
        Unrestricted = 1
        Evaluation = 3
        TimeLimited = 5
    End Enum

    ''' <summary>
    ''' What is stored about the licence holder; every field is "" when nothing is stored.
    ''' </summary>
    Public Class clsLicenseInfo
        Public CompanyName As String = ""
        Public FirstName As String = ""
        Public LastName As String = ""
        Public User As String = ""
        Public EMail As String = ""
        Public WStationID As String = ""
        Public SerialNO As String = ""
        Public LKey As String = ""
        Public TLSerialNO As String = ""
        Public LMatrix As String = ""
        Public Address01 As String = ""
        Public City As String = ""
        Public State As String = ""
        Public Zip As String = ""
        Public Phone As String = ""
        Public WebPage As String = ""
    End Class

    Private sRegPath As String = ""
    Private sAppPath As String = ""
    Private sAppName As String = ""
    Private oLicInfo As New clsLicenseInfo

    Public Sub New(ByVal sRegKeyPath As String, ByVal sAppDataPath As String, ByVal sApplicationName As String, ByVal sAppCode As String)
        Try
            sRegPath = sRegKeyPath & ""
            sAppPath = sAppDataPath & ""
            sAppName = sApplicationName & ""

            Dim bReg64 As Boolean = Environment.Is64BitOperatingSystem
            oLicInfo.LKey = helperClasses.commLib.RegValueRead(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, "License Key", bReg64)
            oLicInfo.TLSerialNO = helperClasses.commLib.RegValueRead(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, "Time Limited Serial Number", bReg64)

            ' The user-detail files the two dialogs write; the first non-empty value of a key wins.
            Dim lsFiles As New List(Of String)
            lsFiles.Add(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\cylaZa\UInfo.bin")
            If sAppPath.Length > 0 Then
                lsFiles.Add(sAppPath & "\LUInfo.bin")
                If Not IsNothing(IO.Directory.GetParent(sAppPath)) Then lsFiles.Add(IO.Directory.GetParent(sAppPath).FullName & "\pelroriaUInfo.bin")
            End If
            For Each sFile As String In lsFiles
                Dim dictUInfo As Dictionary(Of String, String) = ReadSettingBINFile(sFile, "="c)
                If oLicInfo.CompanyName.Length = 0 AndAlso dictUInfo.ContainsKey("company name") Then oLicInfo.CompanyName = dictUInfo("company name")
                If oLicInfo.FirstName.Length = 0 AndAlso dictUInfo.ContainsKey("first name") Then oLicInfo.FirstName = dictUInfo("first name")
                If oLicInfo.LastName.Length = 0 AndAlso dictUInfo.ContainsKey("last name") Then oLicInfo.LastName = dictUInfo("last name")
                If oLicInfo.EMail.Length = 0 AndAlso dictUInfo.ContainsKey("email") Then oLicInfo.EMail = dictUInfo("email")
            Next
            oLicInfo.User = (oLicInfo.FirstName & " " & oLicInfo.LastName).Trim
        Catch ex As Exception
        End Try
    End Sub

    Public ReadOnly Property RegPath() As String
        Get
            Return sRegPath
        End Get
    End Property

    Public ReadOnly Property AppPath() As String
        Get
            Return sAppPath
        End Get
    End Property

    Public ReadOnly Property ApplicationName() As String
        Get
            Return sAppName
        End Get
    End Property

    Public ReadOnly Property LicenseInfo() As clsLicenseInfo
        Get
            Return oLicInfo
        End Get
    End Property

    ''' <summary>
    ''' Always the unlicensed level, whatever is stored.
    ''' </summary>
    Public ReadOnly Property LicenseType() As LicenseType
        Get
            Return Global.velbeVel.LicenseType.DEMO
        End Get
    End Property

    Public Function DaysLeft() As Integer
        Return 0
    End Function

    Public Function DaysLeft(ByVal iLicType As Integer, ByVal sTLSerial As String) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Refuses every key: this build has no key validator.
    ''' </summary>
    Public Function ValidateNewKEY(ByVal sKey As String, ByVal sAppCode As String, ByVal sTLSerial As String) As Boolean
        Throw New ApplicationException("License key not accepted: this build has no key validator (883).")
    End Function

    ''' <summary>
    ''' Refuses every trial: returns "" instead of a 28-character trial key.
    ''' </summary>
    Public Function ActivateTrial(ByVal sAppCode As String) As String
        Return ""
    End Function

End Class
