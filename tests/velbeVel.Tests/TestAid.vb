Imports Xunit
Imports System.IO
Imports System.Reflection
Imports System.Collections.Generic

''' <summary>
''' Test aids: plays steps against modal dialogs from a WinForms timer, raises control events, keeps
''' the registry key and files a test uses, and records what Process.Start hands to xdg-open.
''' </summary>
Public MustInherit Class DialogTestBase
    Implements IDisposable

    Protected ReadOnly sRegPath As String = "SOFTWARE\velbeVelTests\" & Guid.NewGuid.ToString("N")
    Protected ReadOnly sRoot As String = Path.Combine(Path.GetTempPath(), "vvt" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly sAppPath As String
    ''' <summary>What PM saves; the same path string the dialog builds.</summary>
    Protected Shared ReadOnly sUInfo As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\cylaZa\UInfo.bin"
    Private ReadOnly sUInfoKept As String = Nothing
    Private ReadOnly bUInfoDir As Boolean

    Private Shared ReadOnly sOpenDir As String = Path.Combine(Path.GetTempPath(), "vvt-xdg-open")
    Protected Shared ReadOnly sOpenLog As String = Path.Combine(sOpenDir, "opened.log")

    Shared Sub New()
        ' Mono's Process.Start of a mailto: or http: address runs the first xdg-open on PATH.
        Directory.CreateDirectory(sOpenDir)
        Dim sScript As String = Path.Combine(sOpenDir, "xdg-open")
        File.WriteAllText(sScript, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" >> '" & sOpenLog & "'" & vbLf)
        Process.Start("chmod", "+x " & sScript).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", sOpenDir & ":" & Environment.GetEnvironmentVariable("PATH"))
    End Sub

    Protected Sub New()
        sAppPath = Path.Combine(sRoot, "app")
        Directory.CreateDirectory(sAppPath)
        helperClasses.commLib.RegKeyCreate(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, Environment.Is64BitOperatingSystem)
        bUInfoDir = Directory.Exists(Path.GetDirectoryName(sUInfo.Replace("\", "/")))
        If File.Exists(sUInfo) Then
            sUInfoKept = File.ReadAllText(sUInfo)
            File.Delete(sUInfo)
        End If
        File.Delete(sOpenLog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sUInfo) Then File.Delete(sUInfo)
        If sUInfoKept IsNot Nothing Then File.WriteAllText(sUInfo, sUInfoKept)
        If Not bUInfoDir AndAlso Directory.Exists(Path.GetDirectoryName(sUInfo.Replace("\", "/"))) Then Directory.Delete(Path.GetDirectoryName(sUInfo.Replace("\", "/")))
        Directory.Delete(sRoot, True)
        Dim oKey = Microsoft.Win32.RegistryKey.OpenBaseKey(Microsoft.Win32.RegistryHive.LocalMachine, If(Environment.Is64BitOperatingSystem, Microsoft.Win32.RegistryView.Registry64, Microsoft.Win32.RegistryView.Registry32))
        oKey.DeleteSubKeyTree(sRegPath, False)
    End Sub

    ''' <summary>Opens the dialog the way the program does; variant 0 is fRegPM.</summary>
    Protected Sub Register(iVariant As Integer, bAllowTrial As Boolean, ParamArray aSteps() As Func(Of Boolean))
        RunModal(Sub() Call New velbeVel.License().Register(sAppPath, sRegPath, "picTest", "pmx", bAllowTrial, 0.0004F, iVariant), aSteps)
    End Sub

    ''' <summary>
    ''' Runs oStart, which shows a modal dialog, while a timer plays the steps in order. A step returns
    ''' False to be tried again on the next tick. A step that opens another modal window posts that
    ''' action (Later), so the next steps can answer the window.
    ''' </summary>
    Protected Shared Sub RunModal(oStart As Action, aSteps() As Func(Of Boolean))
        Dim iStep As Integer = 0
        Dim oFault As Exception = Nothing
        Dim swRun As Stopwatch = Stopwatch.StartNew
        Dim oTimer As New Timer With {.Interval = 40}
        AddHandler oTimer.Tick,
            Sub()
                Try
                    If iStep < aSteps.Length AndAlso swRun.Elapsed.TotalSeconds > 30 Then Throw New TimeoutException("Step " & iStep & " never happened")
                    If iStep < aSteps.Length AndAlso aSteps(iStep)() Then iStep += 1
                Catch ex As Exception
                    If oFault Is Nothing Then oFault = ex
                    iStep = aSteps.Length
                    For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)).AsEnumerable.Reverse
                        f.DialogResult = DialogResult.Cancel
                    Next
                End Try
            End Sub
        oPostedFault = Nothing
        oTimer.Start()
        Try
            oStart()
        Finally
            oTimer.Dispose()
        End Try
        ' An exception that escaped a posted click (a handler that throws) fails the test too.
        oFault = If(oFault, oPostedFault)
        If oFault IsNot Nothing Then Throw New Exception(oFault.Message, oFault)
        Assert.Equal(aSteps.Length, iStep)
    End Sub

    ''' <summary>A step that runs oAct once.</summary>
    Protected Shared Function Act(oAct As Action) As Func(Of Boolean)
        Return Function()
                   oAct()
                   Return True
               End Function
    End Function

    ''' <summary>A step that waits for an open T, then runs oAct on it.</summary>
    Protected Shared Function OnForm(Of T As Form)(oAct As Action(Of T)) As Func(Of Boolean)
        Return Function()
                   Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault
                   If f Is Nothing OrElse Not f.Visible Then Return False
                   oAct(f)
                   Return True
               End Function
    End Function

    ''' <summary>A step that waits for a message box, checks its text holds sPart and answers it.</summary>
    Protected Shared Function OnMsgBox(sPart As String, dlgAnswer As DialogResult) As Func(Of Boolean)
        Return Function()
                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType.Name = "MessageBoxForm" AndAlso o.Visible)
                   If f Is Nothing Then Return False
                   Dim sText As String = CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                   Assert.Contains(sPart, sText)
                   f.DialogResult = dlgAnswer
                   Return True
               End Function
    End Function

    Private Shared oPostedFault As Exception

    ''' <summary>Posts an action to the message loop, for one that opens a modal window.</summary>
    Protected Shared Sub Later(f As Form, oAct As Action)
        f.BeginInvoke(Sub()
                          Try
                              oAct()
                          Catch ex As Exception
                              oPostedFault = If(oPostedFault, ex)
                          End Try
                      End Sub)
    End Sub

    ''' <summary>Raises a control's event as a user's click or mouse action does.</summary>
    Protected Shared Sub Raise(c As Control, sOn As String, e As EventArgs)
        GetType(Control).GetMethod(sOn, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, New Object() {e})
    End Sub

    Protected Shared Sub ClickOn(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    Protected Function RegValue(sName As String) As String
        Return helperClasses.commLib.RegValueRead(helperClasses.commLib.prREG_LOCAL_MACHINE, sRegPath, sName, Environment.Is64BitOperatingSystem)
    End Function

    Protected Shared Function Opened() As String
        Return If(File.Exists(sOpenLog), File.ReadAllText(sOpenLog), "")
    End Function

End Class
