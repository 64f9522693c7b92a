Imports Xunit
Imports System.IO
Imports System.Reflection
Imports System.Collections.Generic

''' <summary>
''' Test aids shared by the test projects: plays steps against modal windows from a WinForms timer,
''' raises control events as a user does, waits while the message loop runs, and records what
''' Process.Start hands to xdg-open.
''' </summary>
Public Module UiAid

    Private ReadOnly sOpenDir As String = Path.Combine(Path.GetTempPath(), "uia-xdg-" & Process.GetCurrentProcess.Id)
    Private ReadOnly sOpenLog As String = Path.Combine(sOpenDir, "opened.log")

    ''' <summary>Puts a recording xdg-open first on PATH (Mono hands URLs and files to it).</summary>
    Public Sub RecordOpened()
        Dim sScript As String = Path.Combine(sOpenDir, "xdg-open")
        If Not File.Exists(sScript) Then
            Directory.CreateDirectory(sOpenDir)
            File.WriteAllText(sScript, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" >> '" & sOpenLog & "'" & vbLf)
            Process.Start("chmod", "+x " & sScript).WaitForExit()
            Environment.SetEnvironmentVariable("PATH", sOpenDir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        File.Delete(sOpenLog)
    End Sub

    ''' <summary>What was handed to xdg-open since RecordOpened, a line each.</summary>
    Public Function Opened() As String
        Return If(File.Exists(sOpenLog), File.ReadAllText(sOpenLog), "")
    End Function

    ''' <summary>
    ''' Runs oStart, which may show a modal window, while a timer plays the steps in order. A step
    ''' returns False to be tried again on the next tick. A step that opens another modal window posts
    ''' that action (Later), so the next steps can answer the window.
    ''' </summary>
    Public Sub RunModal(oStart As Action, ParamArray aSteps() As Func(Of Boolean))
        Dim iStep As Integer = 0
        Dim oFault As Exception = Nothing
        Dim swRun As Stopwatch = Stopwatch.StartNew
        Dim oTimer As New Timer With {.Interval = 40}
        Dim bInStep As Boolean = False
        AddHandler oTimer.Tick,
            Sub()
                bInStep = True
                Try
                    If iStep < aSteps.Length AndAlso swRun.Elapsed.TotalSeconds > 60 Then Throw New TimeoutException("Step " & iStep & " never happened; open: " & OpenWindows())
                    If iStep < aSteps.Length AndAlso aSteps(iStep)() Then iStep += 1
                Catch ex As Exception
                    If oFault Is Nothing Then oFault = ex
                    iStep = aSteps.Length
                    CancelModal()
                Finally
                    bInStep = False
                End Try
            End Sub
        ' Mono's timer does not tick again while its own tick runs, so a second one watches a step that
        ' waits in a window it opened itself (a message box, say): past the time limit that window is
        ' named in the fault and closed, so the step returns.
        Dim oWatch As New Timer With {.Interval = 1000}
        AddHandler oWatch.Tick,
            Sub()
                If bInStep AndAlso swRun.Elapsed.TotalSeconds > 60 AndAlso oFault Is Nothing Then
                    oFault = New TimeoutException("Step " & iStep & " stayed in: " & OpenWindows())
                    CancelModal()
                End If
            End Sub
        oTimer.Start()
        oWatch.Start()
        Try
            oStart()
            ' Steps left after a modeless start run while the loop turns here.
            WaitFor(Function() iStep >= aSteps.Length)
        Finally
            oTimer.Dispose()
            oWatch.Dispose()
        End Try
        If oFault IsNot Nothing Then Throw New Exception(oFault.Message, oFault)
        Assert.Equal(aSteps.Length, iStep)
    End Sub

    Private Sub CancelModal()
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)).AsEnumerable.Reverse
            If f.Modal OrElse f.GetType.Name = "MessageBoxForm" Then f.DialogResult = DialogResult.Cancel
        Next
    End Sub

    ''' <summary>The open windows, by type and text (a message box with its message).</summary>
    Private Function OpenWindows() As String
        Return String.Join("; ", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(
            Function(f) f.GetType.Name & " " & If(f.GetType.Name = "MessageBoxForm", CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)), f.Text)))
    End Function

    ''' <summary>Turns the message loop until bDone says so; fails after iSeconds.</summary>
    Public Sub WaitFor(bDone As Func(Of Boolean), Optional iSeconds As Integer = 60)
        Dim swRun As Stopwatch = Stopwatch.StartNew
        Do Until bDone()
            If swRun.Elapsed.TotalSeconds > iSeconds Then Throw New TimeoutException("Condition never met")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>A step that runs oAct once.</summary>
    Public Function Act(oAct As Action) As Func(Of Boolean)
        Return Function()
                   oAct()
                   Return True
               End Function
    End Function

    ''' <summary>A step that waits for an open, visible T, then runs oAct on it.</summary>
    Public Function OnForm(Of T As Form)(oAct As Action(Of T)) As Func(Of Boolean)
        Return Function()
                   Dim f As T = Application.OpenForms.OfType(Of T).LastOrDefault
                   If f Is Nothing OrElse Not f.Visible Then Return False
                   oAct(f)
                   Return True
               End Function
    End Function

    ''' <summary>A step that waits for a message box, checks its text holds sPart and answers it.</summary>
    Public Function OnMsgBox(sPart As String, dlgAnswer As DialogResult) As Func(Of Boolean)
        Return Function()
                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType.Name = "MessageBoxForm" AndAlso o.Visible)
                   If f Is Nothing Then Return False
                   Dim sText As String = CStr(f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                   Assert.Contains(sPart, sText)
                   f.DialogResult = dlgAnswer
                   Return True
               End Function
    End Function

    ''' <summary>Posts an action to the message loop, for one that opens a modal window.</summary>
    Public Sub Later(f As Control, oAct As Action)
        f.BeginInvoke(oAct)
    End Sub

    ''' <summary>Raises a control's event as a user's click or mouse action does.</summary>
    Public Sub Raise(c As Control, sOn As String, e As EventArgs)
        GetType(Control).GetMethod(sOn, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType}, Nothing).Invoke(c, New Object() {e})
    End Sub

    Public Sub ClickOn(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' A real X mouse click (xdotool) on the control, at its centre unless pAt is given; button 3 is the
    ''' right one. It reaches whatever window lies on top there.
    ''' </summary>
    Public Sub XClick(c As Control, Optional iButton As Integer = 1, Optional pAt As Point? = Nothing)
        Dim pt As Point = c.PointToScreen(If(pAt, New Point(c.Width \ 2, c.Height \ 2)))
        XInput("mousemove " & pt.X & " " & pt.Y & " click " & iButton)
    End Sub

    ''' <summary>Real X keystrokes (xdotool) to the window that has the focus.</summary>
    Public Sub XType(sText As String)
        XInput("type --delay 30 """ & sText & """")
    End Sub

    ''' <summary>
    ''' Plays the xdotool command, then runs the message loop while its events come in. A menu that
    ''' keeps a loop of its own open past 10 s (Mono's edit menu of a text box) is closed with Escape.
    ''' </summary>
    Private Sub XInput(sArgs As String)
        Process.Start("xdotool", sArgs).WaitForExit()
        Dim swRun As Stopwatch = Stopwatch.StartNew
        Using oEscape As New Threading.Timer(Sub(o) Process.Start("xdotool", "key Escape"), Nothing, 10000, Threading.Timeout.Infinite)
            Do While swRun.ElapsedMilliseconds < 400
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            Loop
        End Using
    End Sub

    ''' <summary>Raises an event of a control's own type (OnColumnClick, OnScroll, OnCloseUp...) as the user's action does.</summary>
    Public Sub Fire(c As Object, sOn As String, Optional e As EventArgs = Nothing)
        If e Is Nothing Then e = EventArgs.Empty
        c.GetType.GetMethod(sOn, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType}, Nothing).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>
    ''' A step that answers Mono's window of the open common dialog T (folder, file, font, colour) with what
    ''' oAct sets, as a user fills it and presses OK.
    ''' </summary>
    Public Function OnDialog(Of T As CommonDialog)(oAct As Action(Of T)) As Func(Of Boolean)
        Dim fAnswered As Form = Nothing
        Return Function()
                   ' The step ends once the answered window has closed; one answered before its modal loop
                   ' began is still open then, and is answered again.
                   If fAnswered IsNot Nothing AndAlso Not fAnswered.Visible Then Return True
                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.GetType.Name = "DialogForm" AndAlso o.Visible)
                   If f Is Nothing Then Return False
                   Dim oDlg As Object = f.GetType.GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                   If Not TypeOf oDlg Is T Then Return False
                   oAct(CType(oDlg, T))
                   If TypeOf oDlg Is FileDialog Then
                       ' Mono's file dialog takes the name from its box when its own button is pressed.
                       ' Its start folder (the desktop) may not exist, so it is first taken to the root folder,
                       ' which holds no pictures: in a folder of pictures a thread of its own draws thumbnails
                       ' and fails once the window has closed.
                       Dim cmbName As ComboBox = CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oDlg), ComboBox)
                       Dim sFile As String = CType(oDlg, FileDialog).FileName
                       For Each sTyped As String In {IO.Path.GetPathRoot(sFile), sFile}
                           cmbName.Text = sTyped
                           GetType(FileDialog).GetMethod("OnClickOpenSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oDlg, New Object() {Nothing, EventArgs.Empty})
                       Next
                   Else
                       f.DialogResult = DialogResult.OK
                   End If
                   fAnswered = f
                   Return False
               End Function
    End Function

End Module
