' Holds the startup and reset logic for the main photo form, plus the hover, press and click
' handlers of its picture-box buttons. StartOver is the reset path: it clears the UI, writes the
' deleted-photo list, then calls ConfigApp. ConfigApp loads saved defaults from the application
' data folder, clones them into ConfigOptions and ProcessingOptions, and through ConfigProcOptions
' rebuilds the processing extension list so that it matches the search extensions. The search
' options handler repeats that same merge when the user changes the search filter, and may start a
' search or set shared flags while one is running. The image buttons follow one pattern: hover,
' press and leave each swap a resource image, and click performs the action.
Imports System.IO
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports EXIF_Helper
Imports helperClasses
Imports Microsoft.Win32

Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form to its launch state and is called again after registration. Every step runs
    ''' inside one Try with an empty Catch, so an exception part way through leaves the remaining
    ''' steps unrun and shows no message.
    ''' </summary>
    Private Sub StartOver()
        'I use this procedure to return the form to it's default state upon launch
        Try
            sbarExMsg.Text = ""
            ' rebuild process tabs
            panProcPanel02.Visible = False
            panProcPanel03.Visible = False

            panProcPanel01.Left = 487
            panProcPanel02.Left = 487
            panProcPanel03.Left = 487
            panProcPanel01.Visible = True

            ' Tab one becomes the current processing tab. Its label gets the light color and the
            ' selected stub image, while tabs two and three get the dark color and the unselected
            ' image.
            iProcOptionsTAB = TAB01
            lbStab01.ForeColor = System.Drawing.Color.FromArgb(142, 199, 208)
            lbStab02.ForeColor = System.Drawing.Color.FromArgb(18, 35, 46)
            lbStab03.ForeColor = System.Drawing.Color.FromArgb(18, 35, 46)

            panSTabProcOpt01.BackgroundImage = My.Resources.STub01
            panSTabProcOpt02.BackgroundImage = My.Resources.stubNoSelect02
            panSTabProcOpt03.BackgroundImage = My.Resources.stubNoSelect02

            ' End rebuild process tabs
            ActivateApp()
            ' The source tree and picture list are emptied before the photo and picture panel are
            ' cleared, so nothing from an earlier folder stays on screen.
            trvSourceFiles.Nodes.Clear()
            fGridView.lstPicList.Items.Clear()

            ClearPhoto()
            SetupPicPanel(False)

            cJQualityTable = clsEXIFHelper.JpegQualityTable()
            txSourcePath.Text = "[ Please make a folder selection ]"

            ' Writes the in-memory deleted-photo list to sDeletesPath before ConfigApp reads the
            ' same path back into DeletedPhotos, so during a reset the list round-trips through
            ' the file.
            clsDeletedPic.SerializeDeletes(DeletedPhotos, sDeletesPath)

            SetAddIntervals()

            ' ConfigApp must run before InitializeDefaultSearch, because the latter reads
            ' ConfigOptions.FileSearchOptions, which ConfigApp replaces with a fresh clone of the
            ' defaults.
            ConfigApp()
            InitializeDefaultSearch()

            ' Runs after ConfigApp, which rebuilds lstProcExt through ConfigProcOptions.
            UpdateCheckedCount()

            ' The argument passed is the negation of the saved ShowHelp setting.
            SetToolTips(Not DefaultOptions.ShowHelp)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Chooses a starting source folder from the MediaType setting. It writes the folder to
    ''' txSourcePath only if it names an existing directory; otherwise the prompt text set by
    ''' StartOver stays.
    ''' </summary>
    Private Sub InitializeDefaultSearch()
        Try
            Dim sStartFolder As String = ""
            ' MediaType 2 takes the first ready CD-ROM drive and 1 takes the first ready removable
            ' drive, in the order DriveInfo.GetDrives returns them. 0 uses the saved folder, and
            ' any other value leaves sStartFolder empty.
            Select Case ConfigOptions.FileSearchOptions.MediaType
                Case 2 ' CD-ROM
                    For Each d As DriveInfo In DriveInfo.GetDrives
                        ' IsReady skips drives with no media, so a drive letter is only used when
                        ' something is inserted.
                        If d.DriveType = IO.DriveType.CDRom AndAlso d.IsReady Then
                            sStartFolder = d.RootDirectory.Name
                            Exit For
                        End If
                    Next
                Case 1 ' removable
                    For Each d As DriveInfo In DriveInfo.GetDrives
                        If d.DriveType = IO.DriveType.Removable AndAlso d.IsReady Then
                            sStartFolder = d.RootDirectory.Name
                            Exit For
                        End If
                    Next
                Case 0 ' fixed folder
                    If ConfigOptions.FileSearchOptions.SourceFolder.Length > 0 AndAlso Directory.Exists(ConfigOptions.FileSearchOptions.SourceFolder) Then
                        sStartFolder = ConfigOptions.FileSearchOptions.SourceFolder

                        Dim sSysFilePath As String = System.Environment.SystemDirectory
                        ' A saved folder is dropped when the system directory path appears
                        ' anywhere within it, compared in lower case. For example, with a system
                        ' directory of C:\Windows\System32, a saved folder of
                        ' c:\windows\system32\drivers matches and the source stays unset.
                        If sSysFilePath.Length > 0 AndAlso sStartFolder.ToLower.IndexOf(sSysFilePath.ToLower) > -1 Then
                            sStartFolder = ""
                        End If
                    End If

            End Select

            ' The directory is checked again here because the CD-ROM and removable branches only
            ' confirm that the drive is ready.
            If sStartFolder.Length > 0 AndAlso Directory.Exists(sStartFolder) = True Then
                txSourcePath.Text = sStartFolder
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Loads the saved defaults and the deleted-photo list, builds ConfigOptions and
    ''' ProcessingOptions from them, and paints the search-option controls. StartOver calls it, and
    ''' it ends by calling ConfigProcOptions.
    ''' </summary>
    Private Sub ConfigApp()
        'configApp is called at app launch
        Try
            ' A failure loading the defaults file is reported in a modal message and then passed
            ' over. DefaultOptions keeps whatever value it held before, and loading continues.
            Try
                sDefaultsPath = ApplicationDataPath & "\datDefaults.bin" 'creates the app defaults path
                If sDefaultsPath.Length > 0 Then
                    If File.Exists(sDefaultsPath) Then
                        DefaultOptions = clsConfigOptions.DeSerializeOptions(sDefaultsPath)  'pull up the serialzed and save defaults
                    End If
                End If
            Catch ex As Exception

                ' The custom message form shows only the first message line, with the second line
                ' and the OK picture hidden. It is disposed once the user closes it.
                Dim fMsg As New fCustomMsg
                With fMsg
                    .lbDragBar.Text = "USER PREFERENCES - LOAD FAILURE"
                    .lbMsg01.Text = "Your default preferences failed to load. You can continue to work with the application but the default processing settings will be set to factory defined default values."
                    .lbMsg02.Visible = False
                    .picOK.Visible = False
                    .ShowDialog()
                    .Dispose()
                End With
            End Try
            sDeletesPath = ApplicationDataPath & "\datDeletes.bin" 'creates the app deletes reference file path
            ' This read sits outside the inner Try, so a failure here goes to the outer Catch and
            ' skips every later step of ConfigApp.
            DeletedPhotos = clsDeletedPic.DeSerializeDeletes(sDeletesPath)

            'get build info dictionary from resource file
            StartBInfoLoad()


            'set defult settings for all common and private properties - shoudl not refer to global instance
            ConfigOptions = DefaultOptions.Clone
            ProcessingOptions = DefaultOptions.Clone

            ' ConfigOptions and ProcessingOptions each got their own Clone call above, so from
            ' here on they are separate objects rather than one shared reference.
            With ConfigOptions.FileSearchOptions
                ' An empty extension list gets "jpg" and a zero minimum size becomes 15360 bytes,
                ' so this path never leaves the search with an empty filter.
                If .Extensions.Count = 0 Then .AddExtension("jpg") ' watch in case the list gets zeroed out for some other reason
                If .MinimumSize = 0 Then .MinimumSize = 15360
                lbExtList.Text = .ExtensionList

                If .IncludeSubFolders = True Then
                    picSubFoldersCheck.Image = My.Resources.che18_60_Checked
                Else
                    picSubFoldersCheck.Image = My.Resources.chkBox18UnCheck
                End If
                ' The size label uses the largest unit the size strictly exceeds. 15360 is over
                ' 1024 but not over 1048576, so it shows 15360/1024 as "15 KB". Because both
                ' limits use greater-than, exactly 1048576 shows "1,024 KB" and exactly 1024 shows
                ' "1,024B".
                If .MinimumSize > 1048576 Then
                    lbMinSize.Text = (.MinimumSize / 1048576).ToString("#,###.##") & " MB"
                ElseIf .MinimumSize > 1024 Then
                    lbMinSize.Text = (.MinimumSize / 1024).ToString("#,###.##") & " KB"
                ElseIf .MinimumSize = 0 Then
                    lbMinSize.Text = "NO LIMIT"
                Else
                    lbMinSize.Text = .MinimumSize.ToString("#,###") & "B"
                End If

            End With

            With ConfigOptions
                If .ShowBorwsedPhoto = True Then
                    picShowPhoto.Image = My.Resources.chkBox18Check
                Else
                    picShowPhoto.Image = My.Resources.chkBox18UnCheck
                End If

                ConfigProcOptions()
            End With
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Brings the processing extension list in line with the search extensions and rebuilds
    ''' lstProcExt from it. ConfigApp calls it after both option objects are cloned, and it ends
    ''' with SynchProcOptions.
    ''' </summary>
    Private Sub ConfigProcOptions()
        'ConfigProcOptions is called by config app
        Try
            With ProcessingOptions
                ' An empty or missing target folder shows the prompt text in place of a path.
                If .TargetFolder.Length > 0 AndAlso Directory.Exists(.TargetFolder) Then
                    txTargetRoot.Text = .TargetFolder
                Else
                    txTargetRoot.Text = "[ Please select a Target Folder ]"
                End If


                ' Merge step: each search extension is wrapped as a selected ProcExtension and
                ' added under its ProcessingExtension key only when that key is absent. Keys
                ' already present keep their saved Selected state.
                For Each s As String In ConfigOptions.FileSearchOptions.Extensions ' items in the search extionsions, as the sourceof truth
                    Dim oProcExt As ProcExtension = New ProcExtension(s, True)
                    If Not .ProcessingExtensionList.ContainsKey(oProcExt.ProcessingExtension) Then
                        .ProcessingExtensionList.Add(oProcExt.ProcessingExtension, oProcExt)
                    End If
                Next

                lstProcExt.Items.Clear()
                Dim rExtList As List(Of String) = New List(Of String)
                For Each s As String In .ProcessingExtensionList.Keys
                    ' Pruning step: a key stays, and gets a list row, only when the search list
                    ' holds the same text with an asterisk in front. Every other key is collected
                    ' in rExtList.
                    If Not ConfigOptions.FileSearchOptions.Extensions.Contains("*" & s) Then  ' processing list is always a subset of search extensions so do not include any proc ext that are not actives in search
                        rExtList.Add(s)
                    Else
                        Dim litm As New ListViewItem
                        With litm
                            .Name = s
                            ' The row's Name holds the key, and its Checked state mirrors the
                            ' entry's Selected flag.
                            .SubItems.Add(ProcessingOptions.ProcessingExtensionList.Item(s).ProcessingExtension)
                            .Checked = ProcessingOptions.ProcessingExtensionList.Item(s).Selected
                        End With
                        lstProcExt.Items.Add(litm)
                    End If
                Next
                lstProcExt.Sort()
                ' Keys are removed only after the loop ends, because removing from the dictionary
                ' while enumerating its Keys collection would throw.
                For Each s As String In rExtList
                    .ProcessingExtensionList.Remove(s)
                Next


            End With

            SynchProcOptions()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the four time-offset drop-downs with signed whole numbers and selects the zero entry
    ''' in each.
    ''' </summary>
    Private Sub SetAddIntervals()
        'builds the numbers in the cmbDrop down lists

        Try

            cmbDays.Items.Clear()
            For i As Integer = -365 To 365
                cmbDays.Items.Add(i.ToString)

            Next
            ' The days list runs from -365 to 365, 731 entries, so index 365 is the entry "0".
            cmbDays.SelectedIndex = 365

            cmbHours.Items.Clear()
            For i As Integer = -23 To 23
                cmbHours.Items.Add(i.ToString)

            Next
            ' Hours run from -23 to 23, 47 entries, so index 23 is again the entry "0".
            cmbHours.SelectedIndex = 23

            cmbMinutes.Items.Clear()
            For i As Integer = -59 To 59
                cmbMinutes.Items.Add(i.ToString)

            Next
            ' Minutes and seconds both run from -59 to 59, 119 entries, so index 59 selects "0".
            cmbMinutes.SelectedIndex = 59

            cmbSeconds.Items.Clear()
            For i As Integer = -59 To 59
                cmbSeconds.Items.Add(i.ToString)
            Next
            cmbSeconds.SelectedIndex = 59
        Catch ex As Exception
        End Try
    End Sub
    ' title bar controls 
    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        ' The title bar buttons share one pattern. Entering shows the hover image, a left-button
        ' press shows the pressed image, leaving restores the plain image, and the click does the
        ' action. A right or middle press keeps the hover image.
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picClose.Image = My.Resources.ExitSquare50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter
        Try
            picClose.Image = My.Resources.ExitSquare50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try
            picClose.Image = My.Resources.ExitSquare50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMinimize.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picMinimize.Image = My.Resources.MinimizeSquare50_MClick
            End If
        Catch ex As Exception
        End Try

    End Sub
    Private Sub picMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.MouseEnter
        Try
            picMinimize.Image = My.Resources.MinimizeSquare50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.MouseLeave
        Try
            picMinimize.Image = My.Resources.MinimizeSquare50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.Click
        ' Unlike the other handlers in this group, this one has no Try block.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ' buy lock and about
    Private Sub picBuy_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBuy.MouseEnter
        Try
            picBuy.Image = My.Resources.BuyRound50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picBuy_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBuy.MouseLeave
        Try
            picBuy.Image = My.Resources.BuyRound50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picBuy_MouseDown(sender As Object, e As MouseEventArgs) Handles picBuy.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picBuy.Image = My.Resources.BuyRound50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBuy.Click
        Try
            ' Hands a fixed web address to commLib.ShellOpen, and any exception is swallowed.
            commLib.ShellOpen("http://www.vendor.example/picManager.aspx")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub picRegister_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRegister.MouseEnter
        Try
            picRegister.Image = My.Resources.LockRound50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picRegister_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRegister.MouseLeave
        Try
            picRegister.Image = My.Resources.LockRound50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picRegister_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRegister.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                picRegister.Image = My.Resources.LockRound50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' StartOver runs after Register so the whole form, including defaults and options, is rebuilt.
    ''' If Register throws, StartOver is skipped and the message appears in the status bar instead
    ''' of being swallowed.
    ''' </summary>
    Private Sub picRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRegister.Click
        Try

            Register()
            StartOver()

        Catch ex As Exception
            sbarExMsg.Text = ex.Message
        End Try
    End Sub
    Private Sub picAbout_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAbout.MouseEnter
        Try
            picAbout.Image = My.Resources.InfoRound50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picAbout_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAbout.MouseLeave
        Try
            picAbout.Image = My.Resources.InfoRound50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picAbout_MouseDown(sender As Object, e As MouseEventArgs) Handles picAbout.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                picAbout.Image = My.Resources.InfoRound50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The About box is shown modally and disposed afterwards, since a form shown with ShowDialog
    ''' is not disposed when it closes.
    ''' </summary>
    Private Sub picAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picAbout.Click
        Try
            Dim fAbout As New fAbout
            fAbout.ShowDialog()
            fAbout.Dispose()
        Catch ex As Exception
        End Try
    End Sub

    ' help button and toolTips
    Private Sub picHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseEnter
        Try
            picHelp.Image = My.Resources.HelpRound50_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHelp.MouseLeave
        Try
            picHelp.Image = My.Resources.HelpRound50
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHelp.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                picHelp.Image = My.Resources.HelpRound50_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Handles MouseClick rather than Click so that the click position is available. The help menu
    ''' opens at that point, in coordinates relative to the clicked control.
    ''' </summary>
    Private Sub picHelp_Click(sender As Object, e As MouseEventArgs) Handles picHelp.MouseClick
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ctmnuHelp.Show(CType(sender, Control), e.Location)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draw handler for tree nodes. A selected node gets a vertical gradient from light to
    ''' dark slate gray and bold 8-point text, while unselected nodes and any failure fall back to
    ''' default drawing.
    ''' </summary>
    Private Sub myTreeView_DrawNode(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawTreeNodeEventArgs)
        Try
            If (e.State And TreeNodeStates.Selected) <> 0 Then

                Dim c1 As Color = Color.LightSlateGray
                Dim c2 As Color = Color.DarkSlateGray
                Dim r As Rectangle = NodeBounds(e.Node)
                ' The gradient rectangle extends 2 pixels above and 2 below the fill area, so the
                ' filled row shows only the middle of the gradient rather than its exact end
                ' colors.
                Dim r2 As Rectangle = New Rectangle(r.X, (r.Y - 2), r.Width, (r.Height + 4))
                Dim b As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(r2, c1, c2, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(b, r)
                b.Dispose()
                ' Only the face name is taken from tagFont. The size is fixed at 8 and the style
                ' at bold, and the font is disposed right after drawing.
                Dim f As Font = New Drawing.Font(tagFont.Name, 8, FontStyle.Bold)
                ' The text is drawn 7 pixels right of and 2 pixels below the event's bounds.
                e.Graphics.DrawString(e.Node.Text, f, Brushes.PaleTurquoise, e.Bounds.Left + 7, e.Bounds.Top + 2)
                f.Dispose()

            Else
                e.DrawDefault = True
            End If
        Catch ex As Exception
            e.DrawDefault = True
        End Try
    End Sub
    ''' <summary>
    ''' Returns the node's bounds widened by 15 pixels so the selection highlight extends past the
    ''' text. For example, a node 80 wide at X 20 gives a rectangle spanning 20 to 115. On any
    ''' exception the unchanged bounds are returned.
    ''' </summary>
    Private Function NodeBounds(ByVal node As TreeNode) As Rectangle

        '----------------------------------------
        'used to change node size and highlights the entire row

        Try
            Return New Rectangle(New Point(node.Bounds.X, node.Bounds.Y), New Size(node.Bounds.Width + 15, node.Bounds.Height))

        Catch ex As Exception
            Return node.Bounds
        End Try

    End Function


    'options 
    Private Sub picSrchOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSrchOptions.Click
        Try
            ' The plain image is restored first, since the pressed image set on MouseDown would
            ' otherwise stay while the dialog is open.
            picSrchOptions.Image = My.Resources.btnSettings30

            Dim fOptionsWindow As New srchOptions
            ' The dialog edits a clone of the search options. That clone is copied into
            ' ConfigOptions only when the dialog returns OK and its original and result hashes
            ' differ.
            fOptionsWindow.oFileSearchOptions = ConfigOptions.FileSearchOptions.Clone
            fOptionsWindow.InitializeForm()
            If fOptionsWindow.ShowDialog() = DialogResult.OK Then
                If fOptionsWindow.sOriginalHash <> fOptionsWindow.sResultHash Then
                    ' update from local if any of these values changed
                    ' update form element with new local values for filter options
                    ConfigOptions.FileSearchOptions = fOptionsWindow.oFileSearchOptions.Clone
                    With ConfigOptions.FileSearchOptions
                        If .IncludeSubFolders = True Then
                            picSubFoldersCheck.Image = My.Resources.che18_60_Checked
                        Else
                            picSubFoldersCheck.Image = My.Resources.chkBox18UnCheck
                        End If
                        lbExtList.Text = .ExtensionList

                        ' Same merge as in ConfigProcOptions. New search extensions enter the
                        ' processing list as selected.
                        For Each s As String In .Extensions
                            Dim oProcExt As ProcExtension = New ProcExtension(s, True)
                            If Not ProcessingOptions.ProcessingExtensionList.ContainsKey(oProcExt.ProcessingExtension) Then
                                ProcessingOptions.ProcessingExtensionList.Add(oProcExt.ProcessingExtension, oProcExt)
                            End If


                        Next
                        lstProcExt.Items.Clear()

                        Dim rExtList As List(Of String) = New List(Of String)
                        For Each s As String In ProcessingOptions.ProcessingExtensionList.Keys
                            ' The same asterisk test as in ConfigProcOptions decides which
                            ' processing keys stay. The list rows are rebuilt from scratch, and
                            ' unmatched keys are removed after the loop.
                            If Not .Extensions.Contains("*" & s) Then
                                rExtList.Add(s)
                            Else
                                Dim litm As New ListViewItem
                                With litm
                                    .Name = s
                                    .SubItems.Add(ProcessingOptions.ProcessingExtensionList.Item(s).ProcessingExtension)
                                    .Checked = ProcessingOptions.ProcessingExtensionList.Item(s).Selected
                                End With
                                lstProcExt.Items.Add(litm)
                            End If
                        Next
                        lstProcExt.Sort()
                        For Each s As String In rExtList
                            ProcessingOptions.ProcessingExtensionList.Remove(s)
                        Next


                        ' The size label follows the same rules as in ConfigApp, but this path has
                        ' no 15360 fallback, so a zero minimum set in the dialog shows "NO LIMIT".
                        If .MinimumSize > 1048576 Then
                            lbMinSize.Text = (.MinimumSize / 1048576).ToString("#,###.##") & " MB"
                        ElseIf .MinimumSize > 1024 Then
                            lbMinSize.Text = (.MinimumSize / 1024).ToString("#,###.##") & " KB"
                        ElseIf .MinimumSize = 0 Then
                            lbMinSize.Text = "NO LIMIT"
                        Else
                            lbMinSize.Text = .MinimumSize.ToString("#,###") & "B"
                        End If
                    End With
                    ' all pending searchs should have been canceld inside the options modal window
                End If
                ' reset the searchin from the cahnged options no mater what
                If SearchChanged() = True Then
                    ' While either search is running, only CancelSearch and StartNewSearch are
                    ' set. Otherwise StartFolderSearch is called at once.
                    If bRunningFileSearch = True Or bRunningFolderSearch Then
                        CancelSearch = True
                        StartNewSearch = True
                    Else
                        StartFolderSearch()
                    End If
                End If
            Else
                ' Any dialog result other than OK reports a cancel and leaves all options
                ' untouched.
                sbarExMsg.Text = "Operation Canceled By User."
            End If
            fOptionsWindow.Dispose()


        Catch ex As Exception
        End Try

    End Sub
    Private Sub picSrchOptions_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSrchOptions.MouseDown
        Try
            picSrchOptions.Image = My.Resources.btnSettings30_MClick
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picSrchOptions_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSrchOptions.MouseEnter
        Try
            ' Sets the image through the sender cast to PictureBox. Here the sender can only be
            ' picSrchOptions, the one control this handler serves.
            Dim ctlbox As PictureBox = CType(sender, PictureBox)
            ctlbox.Image = My.Resources.btnSettings30_MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picSrchOptions_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSrchOptions.MouseLeave
        Try
            picSrchOptions.Image = My.Resources.btnSettings30
        Catch ex As Exception
        End Try
    End Sub

    'source & target select
    Private Sub picSourceSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSourceSelect.Click, picTargetRoot.Click
        ' Shared click handler for the source and target pickers, dispatched by the sender's Name.
        ' picWMGetGraphic shares the hover and press images below but not this click handler.
        Try
            Dim ctlbox As PictureBox = CType(sender, PictureBox)
            ctlbox.Image = My.Resources.btnGetFiles30
            Select Case ctlbox.Name
                Case picSourceSelect.Name
                    SelectSource()
                Case picTargetRoot.Name
                    GetTargetPath()
            End Select

        Catch ex As Exception
            ' An error from either picker is shown in the status bar with a fixed suffix appended
            ' to the message.
            sbarExMsg.Text = ex.Message & " (423)"
        End Try
    End Sub
    Private Sub picSourceSelect_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSourceSelect.MouseDown, picTargetRoot.MouseDown, picWMGetGraphic.MouseDown
        Try
            ' Casting the sender lets one handler swap the pressed image for all three picture
            ' boxes.
            Dim ctlbox As PictureBox = CType(sender, PictureBox)
            ctlbox.Image = My.Resources.btnGetFiles30MClick
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picSourceSelect_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSourceSelect.MouseEnter, picTargetRoot.MouseEnter, picWMGetGraphic.MouseEnter
        Try
            Dim ctlbox As PictureBox = CType(sender, PictureBox)
            ctlbox.Image = My.Resources.btnGetFiles30MOver
        Catch ex As Exception
        End Try
    End Sub
    Private Sub picSourceSelect_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSourceSelect.MouseLeave, picTargetRoot.MouseLeave, picWMGetGraphic.MouseLeave
        Try

            Dim ctlbox As PictureBox = CType(sender, PictureBox)
            ctlbox.Image = My.Resources.btnGetFiles30

        Catch ex As Exception
        End Try
    End Sub

End Class
