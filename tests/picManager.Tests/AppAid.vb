Imports System.IO
Imports Xunit

''' <summary>
''' Starts the program's main window as My.Application does (the photoManager default instance) on an
''' empty application data folder, with the licence root key in place as after a first run, and
''' closes it and puts the folder back after the test.
''' </summary>
Partial Public MustInherit Class AppTestBase
    Implements IDisposable

    ''' <summary>The program's application data folder, as the program builds its path.</summary>
    Protected Shared ReadOnly sAppData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\phManager"
    Private Shared ReadOnly sAppDir As String = sAppData.Replace("\", Path.DirectorySeparatorChar)
    Private ReadOnly sKept As String = Path.Combine(Path.GetTempPath(), "pmt-kept-" & Guid.NewGuid.ToString("N"))
    ''' <summary>A folder of the test's own, removed afterwards.</summary>
    Protected ReadOnly sWork As String = Path.Combine(Path.GetTempPath(), "pmt" & Guid.NewGuid.ToString("N"))
    Protected fMain As picManager.photoManager

    Protected Sub New()
        If Directory.Exists(sAppDir) Then Directory.Move(sAppDir, sKept)
        Directory.CreateDirectory(sWork)
        commLib.RegKeyCreate(commLib.prREG_LOCAL_MACHINE, picManager.photoManager.sRegKeyRoot, Environment.Is64BitOperatingSystem)
        RecordOpened()
    End Sub

    ''' <summary>Starts the main window and answers the licence message; returns that message.</summary>
    Protected Function StartApp() As String
        Dim sLicenceMsg As String = ""
        RunModal(Sub()
                     fMain = picManager.My.MyProject.Forms.photoManager
                     fMain.Show()
                 End Sub,
                 OnForm(Of picManager.fCustomMsg)(Sub(f)
                                                      sLicenceMsg = f.lbMsg01.Text
                                                      f.Close()
                                                  End Sub))
        WaitFor(Function() fMain.picSourceSelect IsNot Nothing)
        Return sLicenceMsg
    End Function

    ''' <summary>Closes the main window as its close button does.</summary>
    Protected Sub CloseApp()
        If fMain IsNot Nothing AndAlso Not fMain.IsDisposed Then ClickOn(fMain.picClose)
        picManager.My.MyProject.Forms.photoManager = Nothing
        picManager.My.MyProject.Forms.fGridView = Nothing
        fMain = Nothing
    End Sub

    ''' <summary>
    ''' Start Over with the real mouse: the menu icon, then the File menu's item; answers the licence
    ''' message that follows.
    ''' </summary>
    Protected Sub StartOverFromMenu()
        Dim rItem As Rectangle = fMain.StartOverToolStripMenuItem.Bounds
        RunModal(Sub()
                     XClick(fMain.picMenu)
                     Assert.True(fMain.ctmnuFile.Visible)
                     XClick(fMain.ctmnuFile, 1, New Point(rItem.X + rItem.Width \ 2, rItem.Y + rItem.Height \ 2))
                 End Sub,
                 OnForm(Of picManager.fCustomMsg)(Sub(f) f.Close()))
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            If f IsNot fMain Then f.Dispose()
        Next
        CloseApp()
        Application.DoEvents()
        If Directory.Exists(sAppDir) Then Directory.Delete(sAppDir, True)
        If Directory.Exists(sKept) Then Directory.Move(sKept, sAppDir)
        Directory.Delete(sWork, True)
    End Sub

    ''' <summary>A file in the application data folder.</summary>
    Protected Shared Function AppFile(sName As String) As String
        Return Path.Combine(sAppDir, sName)
    End Function

End Class
