Imports Xunit
Imports System.IO
Imports System.Reflection
Imports System.Collections.Generic

''' <summary>
''' Keeps the registry key and files a dialog test uses; the steps and events come from UiAid.
''' </summary>
Public MustInherit Class DialogTestBase
    Implements IDisposable

    ''' <summary>
    ''' A fresh key per test keeps licence values apart. License.Register receives this path and
    ''' reads it.
    ''' </summary>
    Protected ReadOnly sRegPath As String = "SOFTWARE\velbeVelTests\" & Guid.NewGuid.ToString("N")
    ''' <summary>
    ''' A unique temp root per test. Dispose deletes it recursively.
    ''' </summary>
    Protected ReadOnly sRoot As String = Path.Combine(Path.GetTempPath(), "vvt" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly sAppPath As String
    ''' <summary>What PM saves; the same path string the dialog builds.</summary>
    Protected Shared ReadOnly sUInfo As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\cylaZa\UInfo.bin"
    Private ReadOnly sUInfoKept As String = Nothing
    ''' <summary>
    ''' This records whether the folder existed, so Dispose removes it only if the test created it;
    ''' SaveUInfo creates it on first use.
    ''' </summary>
    Private ReadOnly bUInfoDir As Boolean

    Protected Sub New()
        ' sAppPath lies inside sRoot, so the licence object's GetParent(sAppPath) finds
        ' sRoot\pelroriaUInfo.bin.
        sAppPath = Path.Combine(sRoot, "app")
        Directory.CreateDirectory(sAppPath)
        helperClasses.commLib.RegKeyCreate(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, Environment.Is64BitOperatingSystem)
        bUInfoDir = Directory.Exists(Path.GetDirectoryName(sUInfo.Replace("\", "/")))
        If File.Exists(sUInfo) Then
            sUInfoKept = File.ReadAllText(sUInfo)
            File.Delete(sUInfo)
        End If
        RecordOpened()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Order matters: the test's file is removed before the kept text is restored.
        If File.Exists(sUInfo) Then File.Delete(sUInfo)
        If sUInfoKept IsNot Nothing Then File.WriteAllText(sUInfo, sUInfoKept)
        If Not bUInfoDir AndAlso Directory.Exists(Path.GetDirectoryName(sUInfo.Replace("\", "/"))) Then Directory.Delete(Path.GetDirectoryName(sUInfo.Replace("\", "/")))
        Directory.Delete(sRoot, True)
        ' The same 64/32-bit view as the key creation. False makes DeleteSubKeyTree ignore a
        ' missing key.
        Dim oKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, If(Environment.Is64BitOperatingSystem, Microsoft.Win32.RegistryView.Registry64, Microsoft.Win32.RegistryView.Registry32))
        oKey.DeleteSubKeyTree(sRegPath, False)
    End Sub

    ''' <summary>Opens the dialog the way the program does; variant 0 is fRegPM.</summary>
    Protected Sub Register(iVariant As Integer, bAllowTrial As Boolean, ParamArray aSteps() As Func(Of Boolean))
        ' "picTest" is the application name that appears in the mail subject, the dialog label and
        ' the save file name.
        RunModal(Sub() Call New velbeVel.License().Register(sAppPath, sRegPath, "picTest", "pmx", bAllowTrial, 0.0004F, iVariant), aSteps)
    End Sub

    Protected Function RegValue(sName As String) As String
        Return helperClasses.commLib.RegValueRead(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, sName, Environment.Is64BitOperatingSystem)
    End Function

End Class
