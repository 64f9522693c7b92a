Imports System.IO
Imports Xunit

''' <summary>Start, licence check, register, close and the window's own moves.</summary>
Public Class StartTests
    Inherits AppTestBase

    <Fact>
    Public Sub StartShowsTheLicenceMessageAndLocksSourceSelection()
        Dim sMsg As String = StartApp()

        Assert.StartsWith("INVALID LICENSE REGISTRATION", sMsg)
        Assert.False(fMain.picSourceSelect.Enabled)
        Assert.False(fMain.picRefreshSearch.Enabled)
        Assert.False(fMain.txSourcePath.Enabled)
        fMain.txSourcePath.Text = sWork
        Assert.Equal("Invalid License Level (1671)", fMain.sbarExMsg.Text)
        Assert.Equal(0, fMain.trvSourceFiles.Nodes.Count)
    End Sub

    <Fact>
    Public Sub RegisterOpensTheDialogAndTheProgramStaysLocked()
        StartApp()
        Dim sAgain As String = ""
        ' RunModal performs the click and then plays each OnForm step in order as that form opens.
        ' The registration dialog is closed without registering, which brings the licence message
        ' up again. Its text is kept before that message is closed.
        RunModal(Sub() ClickOn(fMain.picRegister),
                 OnForm(Of velbeVel.fRegPM)(Sub(f) ClickOn(f.Controls.Find("picClose", True)(0))),
                 OnForm(Of picManager.fCustomMsg)(Sub(f)
                                                      sAgain = f.lbMsg01.Text
                                                      f.Close()
                                                  End Sub))

        Assert.StartsWith("INVALID LICENSE REGISTRATION", sAgain)
        Assert.False(fMain.picSourceSelect.Enabled)
        ' iLicLevel staying at 0 shows that closing the registration dialog unregistered raises
        ' nothing.
        Assert.Equal(0, fMain.iLicLevel)
    End Sub

    <Fact>
    Public Sub CloseWritesTheIndexAndDeletesThatTheNextStartReads()
        StartApp()
        ' The deleted-photo entry is keyed by its path. It exists only in memory until CloseApp
        ' writes it out.
        fMain.DeletedPhotos("/photos/a.jpg") = New clsDeletedPic With {.DeletedPath = "/photos/a.jpg"}
        CloseApp()

        Assert.True(File.Exists(AppFile("phManPicIDX.bin")))
        Assert.True(File.Exists(AppFile("datDeletes.bin")))
        ' A fresh StartApp must read the entry back from datDeletes.bin, keyed and valued as it
        ' was written.
        StartApp()
        Assert.Equal("/photos/a.jpg", fMain.DeletedPhotos("/photos/a.jpg").DeletedPath)
    End Sub

    <Fact>
    Public Sub StartOverResetsTheWindow()
        StartApp()
        fMain.txSourcePath.Text = sWork
        ' The menu's start-over must put the placeholder back in the path box and empty the status
        ' bar, whatever was typed there.
        StartOverFromMenu()

        Assert.Equal("[ Please make a folder selection ]", fMain.txSourcePath.Text)
        Assert.Equal("", fMain.sbarExMsg.Text)
    End Sub

    <Fact>
    Public Sub MinimiseAndDragTheWindowByItsBar()
        StartApp()
        Dim pStart As Point = fMain.Location
        ' The press is at (10, 5) and the move reaches (-30, 35). That is 40 left and 30 down, so
        ' the form must shift by exactly that offset from pStart.
        Raise(fMain.lbDragBar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 5, 0))
        Raise(fMain.lbDragBar, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10 - 40, 5 + 30, 0))
        Raise(fMain.lbDragBar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10 - 40, 5 + 30, 0))
        Assert.Equal(New Point(pStart.X - 40, pStart.Y + 30), fMain.Location)

        ' Xvfb runs no window manager to iconify the window, and Mono's WindowState reads the state
        ' back from it, so the state the form was given is read from Mono's own field.
        ClickOn(fMain.picMinimize)
        Assert.Equal(FormWindowState.Minimized, GetType(Form).GetField("window_state", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(fMain))
    End Sub

End Class
