' Runs a batch of photo files through a clsProcessor on a background thread and lets the user
' review each result as it arrives. StartProcessing moves the files from cFiles into a private
' queue. The worker then calls ProcessUpdate_Remote with each finished file. That call marshals to
' the UI thread, records the file in ProcessedFiles under its lower-cased full path, adds a list
' row if the current filter allows it, and hands back the next queued file or a stop file.
' ProcessFinish_Remote returns the controls to idle, after which the user can filter and sort the
' list, preview source and target images, mark files reviewed, rotate a target, or re-run one file
' through the same callback pattern with its own queue.
Imports EXIF_Helper.clsEXIFHelper
Imports EXIFDataTypes
Imports System.Drawing.Imaging
Imports photoBranding
Imports System.Threading
Imports helperClasses


''' <summary>
''' Callers must set cFiles, oProcOptions and cDeletes before the form loads, because fReview_Load
''' reads oProcOptions and starts processing at once. Any failure there closes the form.
''' </summary>
Public Class fReview

  ''' <summary>
  ''' Selectors for LoadFullScreen. IMG_SOURCE clones the source preview and IMG_TARGET the target
  ''' preview. IMG_NONE matches no case, so the full-screen form is created and disposed without
  ''' being shown.
  ''' </summary>
  Public Const IMG_NONE As Integer = 0
  Public Const IMG_SOURCE As Integer = 1
  Public Const IMG_TARGET As Integer = 2

  ''' <summary>
  ''' Holds the full-screen viewer only while LoadFullScreen runs; it is recreated and disposed on
  ''' every call.
  ''' </summary>
  Private fFScreen As fFullScreen
  'Dragging Flag / Point variables
  Dim bDrag As Boolean = False
  ''' <summary>
  ''' Screen positions of the mouse and of the form, captured when the drag bar is pressed;
  ''' MouseMove moves the form by however far the mouse has travelled from pntMStart.
  ''' </summary>
  Private pntMStart As Point
  Private pntFStart As Point

  'Fonts and Formatting
  Dim sfCenter As New StringFormat
  ''' <summary>
  ''' Used by the owner-drawn list: fntColHeader and brColHeadBrush for column headers, fntLItem for
  ''' cells, and the two colors as the vertical gradient behind the selected row.
  ''' </summary>
  Private fntColHeader As New Font("Segoe UI Semibold", 8.25!, FontStyle.Regular)
  Private brColHeadBrush As Brush = Brushes.Teal
  Private fntLItem As New Font("Segoe UI", 8.25!, FontStyle.Regular)
  Private oLstSelectStartColor As Color = Color.LightSlateGray
  Private oLstSelectEndColor As Color = Color.DarkSlateGray

  'Files marked for delete
  Friend cDeletes As List(Of String)
  ''' <summary>
  ''' Options shared by the bulk run. ProcessSingle clones them before forcing overwrite, so these
  ''' settings stay unchanged.
  ''' </summary>
  Friend oProcOptions As clsConfigOptions
  ''' <summary>
  ''' Input files from the caller. StartProcessing drains this queue completely into qProcessQueue,
  ''' so it is empty once processing begins.
  ''' </summary>
  Friend cFiles As Queue(Of clsProcessFile)
  ''' <summary>
  ''' Files still waiting for the worker. The queue is filled before the thread starts and
  ''' afterwards only dequeued inside ProcessUpdate_Local, which runs on the UI thread through
  ''' Invoke. It is therefore read and changed on the UI thread only.
  ''' </summary>
  Private qProcessQueue As Queue(Of clsProcessFile)
  ''' <summary>
  ''' Backing field for ProcessedFiles: each file reported back by a worker, keyed by its full path
  ''' in lower case. List item Names use the same key, which is what lets ContainsKey and
  ''' RemoveByKey find rows.
  ''' </summary>
  Private cPPhotos As Dictionary(Of String, clsProcessFile)
  ''' <summary>
  ''' Set when StartProcessing begins. ProcessUpdate_Local shows the elapsed time from here as
  ''' hours, minutes and seconds. TimeSpan.Hours excludes whole days, so after 24 hours the hour
  ''' count shown starts again from zero.
  ''' </summary>
  Private dtStartTime As Date
  ''' <summary>
  ''' Counts files in the bulk run whose results contain code 1, for the limit check in
  ''' ProcessUpdate_Local; it is only ever incremented.
  ''' </summary>
  Private iPCount As Integer = 0
  ''' <summary>
  ''' One-file queue for re-processing, kept apart from qProcessQueue so a re-run does not dequeue
  ''' bulk files.
  ''' </summary>
  Friend qSingleQueue As Queue(Of clsProcessFile)

  ''' <summary>
  ''' The drag bar's MouseDown is attached here with AddHandler, while MouseMove and MouseUp use
  ''' Handles clauses; all three are needed to drag the form.
  ''' </summary>
  Public Sub New()
    InitializeComponent()
    AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
  End Sub


#Region "***************** Properties"

  ''' <summary>
  ''' Created on first read, so readers get an empty dictionary rather than Nothing unless Nothing
  ''' is assigned. Assigning a new dictionary replaces the data behind SynchList and
  ''' SetResultCounts.
  ''' </summary>
  Friend Property ProcessedFiles() As Dictionary(Of String, clsProcessFile)
    Get
      If IsNothing(cPPhotos) Then cPPhotos = New Dictionary(Of String, clsProcessFile)
      Return cPPhotos
    End Get
    Set(ByVal value As Dictionary(Of String, clsProcessFile))
      cPPhotos = value
    End Set
  End Property

  ''' <summary>
  ''' Quick-filter checkbox states, all True at start, so the first list shows every file except
  ''' those already carrying code 11. With bShowAll on, the Rotated, Failed and Skipped flags play
  ''' no part in ShowInfo, while bShowNotReviewed is applied on top of whichever set is chosen.
  ''' </summary>
  Friend bShowAll As Boolean = True
  Private bShowRotated As Boolean = True
  Private bShowFailed As Boolean = True
  Private bShowSkipped As Boolean = True
  Private bShowNotReviewed As Boolean = True

  ''' <summary>
  ''' When True, ShowInfo uses oCFilter instead of the checkbox flags. It is set by OK in the custom
  ''' filter dialog and cleared by any other dialog result or by clicking Show All.
  ''' </summary>
  Private bUseCFilter As Boolean = False
  Private oCFilter As CustomReviewFilter
  ''' <summary>
  ''' Lazily created like ProcessedFiles. The custom filter dialog receives this same object and may
  ''' hand back a replacement.
  ''' </summary>
  Public Property CustomFilter() As CustomReviewFilter
    Get
      If IsNothing(oCFilter) Then oCFilter = New CustomReviewFilter
      Return oCFilter
    End Get
    Set(ByVal value As CustomReviewFilter)
      oCFilter = value
    End Set
  End Property

#End Region

#Region "***************** List Management"

  ''' <summary>
  ''' Brings the checkbox images and enabled states in line with the flags, then rebuilds the list.
  ''' The selection is cleared first, which also disposes both preview images, because the selected
  ''' row may be filtered out.
  ''' </summary>
  Private Sub SynchFilterFlags()
    Try
      ClearSelection()
      ' In custom mode every checkbox shows the 'not sure' image and the four category boxes are
      ' disabled. The early return skips the Not Reviewed image update further down, so that box
      ' keeps the 'not sure' image as well.
      If bUseCFilter Then
        'Use CUSTOM FILTER

        'ALL: NO
        picShowAll.Image = My.Resources.chkBox18NotSure

        'ROTATED: DISABLED
        picShowRotated.Image = My.Resources.chkBox18NotSure
        picShowRotated.Enabled = False
        lbShowRotated.Enabled = False

        'FAILED: DISABLED
        picShowFailed.Image = My.Resources.chkBox18NotSure
        picShowFailed.Enabled = False
        lbShowFailed.Enabled = False

        'SKIPPED: DISABLED
        picShowSkipped.Image = My.Resources.chkBox18NotSure
        picShowSkipped.Enabled = False
        lbShowSkipped.Enabled = False

        'NOT REVIEWED: DISABLED
        picShowNotReviewed.Image = My.Resources.chkBox18NotSure
        picShowNotReviewed.Enabled = False
        lbShowNotReviewed.Enabled = False

        'Synch the List
        If ProcessedFiles.Count > 0 Then SynchList()
        Return
      End If

      ' With Show All on, the three category boxes are disabled. The Not Reviewed box stays
      ' enabled because ShowInfo still applies that flag in this mode.
      If bShowAll Then
        'SHOW ALL = TRUE

        'ALL: YES
        picShowAll.Image = My.Resources.chkBox18Check

        'ROTATED: DISABLED
        picShowRotated.Image = My.Resources.chkBox18NotSure
        picShowRotated.Enabled = False
        lbShowRotated.Enabled = False

        'FAILED: DISABLED
        picShowFailed.Image = My.Resources.chkBox18NotSure
        picShowFailed.Enabled = False
        lbShowFailed.Enabled = False

        'SKIPPED: DISABLED
        picShowSkipped.Image = My.Resources.chkBox18NotSure
        picShowSkipped.Enabled = False
        lbShowSkipped.Enabled = False

        ' This image lasts only a moment: the block after the If replaces it with the check or
        ' uncheck image for bShowNotReviewed.
        picShowNotReviewed.Image = My.Resources.chkBox18NotSure

      Else
        'ENABLED !!!!!!!!
        picShowRotated.Enabled = True
        lbShowRotated.Enabled = True
        picShowFailed.Enabled = True
        lbShowFailed.Enabled = True
        picShowSkipped.Enabled = True
        lbShowSkipped.Enabled = True
        picShowNotReviewed.Enabled = True
        lbShowNotReviewed.Enabled = True

        ' With Show All off, the category boxes are re-enabled and each image mirrors its own
        ' flag.
        picShowAll.Image = My.Resources.chkBox18UnCheck

        'Print Rotated Flag
        If bShowRotated Then
          picShowRotated.Image = My.Resources.chkBox18Check
        Else
          picShowRotated.Image = My.Resources.chkBox18UnCheck
        End If

        'Print Failed Flag
        If bShowFailed Then
          picShowFailed.Image = My.Resources.chkBox18Check
        Else
          picShowFailed.Image = My.Resources.chkBox18UnCheck
        End If

        'Print Skipped Flag
        If bShowSkipped Then
          picShowSkipped.Image = My.Resources.chkBox18Check
        Else
          picShowSkipped.Image = My.Resources.chkBox18UnCheck
        End If
      End If

      'Show Not Rewiewd Flag
      If bShowNotReviewed Then
        picShowNotReviewed.Image = My.Resources.chkBox18Check
      Else
        picShowNotReviewed.Image = My.Resources.chkBox18UnCheck
      End If

      'Synch the List
      If ProcessedFiles.Count > 0 Then SynchList()

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Reconciles lstPicList with ProcessedFiles under the current filter. Rows that ShowInfo rejects
  ''' are removed, and accepted files without a row get one showing file name, result string and
  ''' message count. Existing rows are left as they are, so their text is not refreshed here.
  ''' </summary>
  Private Sub SynchList()
    Try
      ' Only the list changes inside this loop, never the dictionary being enumerated, so the
      ' enumeration stays valid.
      For Each sFileKey As String In ProcessedFiles.Keys
        If Not ShowInfo(ProcessedFiles(sFileKey)) Then
          'Remove FROM List
          If lstPicList.Items.ContainsKey(sFileKey) Then lstPicList.Items.RemoveByKey(sFileKey)
          Continue For
        End If

        If Not lstPicList.Items.ContainsKey(sFileKey) Then
          'APPEND TO LIST
          Dim tName As New ListViewItem
          tName.Name = sFileKey
          ' The stored full path is used for display, while the row's Name keeps the lower-cased
          ' key.
          tName.Text = IO.Path.GetFileName(ProcessedFiles(sFileKey).EXIF_BasicInfo.FullPath)
          tName.SubItems.Add(ProcessedFiles(sFileKey).ResultString)
          tName.SubItems.Add(ProcessedFiles(sFileKey).ProcessingMessages.Count.ToString)
          lstPicList.Items.Add(tName)
        End If
      Next
    Catch ex As Exception

    End Try

  End Sub
  ''' <summary>
  ''' Decides whether a file belongs in the list. It ORs together the result codes of the enabled
  ''' categories, then removes reviewed files (code 11) when that option is on. If anything throws,
  ''' control passes through the empty Catch and the function returns Boolean's default False, which
  ''' hides the file.
  ''' </summary>
  Private Function ShowInfo(ByVal tFle As clsProcessFile) As Boolean
    Try
      Dim bShow As Boolean = False

      ' Example in custom mode: for results {2, 11} with ShowRotated and ShowNoReviewedOnly set,
      ' code 2 makes bShow True, then True And Not True gives False, so the file is hidden.
      If bUseCFilter Then
        With CustomFilter
          If .ShowAll Then
            'SHOW ALL
            bShow = True
          Else
            'Use Custom Selection
            If .ShowOKs Then
              ' Each custom category tests one code, the same pairs SetResultCounts counts: OKs 1,
              ' rotated 2, rotate failed 3, skipped exists 4, processing errors 5, skipped deleted
              ' 6, resized 7, resize failed 8, watermark 9, watermark failed 10.
              bShow = bShow Or tFle.ProcessingResults.Contains(1)
            End If
            If .ShowRotated Then
              bShow = bShow Or tFle.ProcessingResults.Contains(2)
            End If
            If .ShowRotateFailed Then
              bShow = bShow Or tFle.ProcessingResults.Contains(3)
            End If
            If .ShowSkippedExists Then
              bShow = bShow Or tFle.ProcessingResults.Contains(4)
            End If
            If .ShowSkippedDeleted Then
              bShow = bShow Or tFle.ProcessingResults.Contains(6)
            End If
            If .ShowWatermark Then
              bShow = bShow Or tFle.ProcessingResults.Contains(9)
            End If
            If .ShowWatermarkFailed Then
              bShow = bShow Or tFle.ProcessingResults.Contains(10)
            End If
            If .ShowResized Then
              bShow = bShow Or tFle.ProcessingResults.Contains(7)
            End If
            If .ShowResizeFailed Then
              bShow = bShow Or tFle.ProcessingResults.Contains(8)
            End If
            If .ShowProcErrors Then
              bShow = bShow Or tFle.ProcessingResults.Contains(5)
            End If
          End If

          'Show Not Reviewed Only
          If .ShowNoReviewedOnly Then
            bShow = bShow And Not tFle.ProcessingResults.Contains(11)
          End If
        End With
      Else
        ' With Show All off, bShow starts False and only enabled categories can turn it on, so
        ' unchecking all three category boxes hides every file.
        If bShowAll Then
          bShow = True
        Else
          'Add Rotated
          If bShowRotated Then bShow = bShow Or tFle.ProcessingResults.Contains(2)

          'Add Failed
          If bShowFailed Then
            ' Failed covers codes 8, 3, 10 and 5, and also any file without code 1. A file lacking
            ' code 1 appears here whatever its other codes are.
            bShow = bShow Or tFle.ProcessingResults.Contains(8)
            bShow = bShow Or tFle.ProcessingResults.Contains(3)
            bShow = bShow Or tFle.ProcessingResults.Contains(10)
            bShow = bShow Or tFle.ProcessingResults.Contains(5)

            'SHOW OKs WITHOUT PRCCESSIN CHANGES
            bShow = bShow Or Not tFle.ProcessingResults.Contains(1)
          End If

          'Add Skipped
          If bShowSkipped Then
            ' Skipped covers codes 6 and 4.
            bShow = bShow Or tFle.ProcessingResults.Contains(6)
            bShow = bShow Or tFle.ProcessingResults.Contains(4)
          End If
        End If

        'SHOW NOT REVIEWED ONLY - OVERWRITES OTHER DISPLAY OPTIONS
        If bShowNotReviewed Then
          ' Example: with Show All and Not Reviewed both on, a file with results {1, 11} goes from
          ' True to False; turning Not Reviewed off shows it again.
          bShow = bShow And Not tFle.ProcessingResults.Contains(11)
        End If
      End If

      Return bShow

    Catch ex As Exception

    End Try
  End Function

#End Region

#Region "***************** Bulk Processing"

  ''' <summary>
  ''' Prepares and starts the bulk run; it is called once, from fReview_Load. The queue is filled
  ''' before the thread starts, so the first update callback already finds work. The controls switch
  ''' to the running state: Stop and Minimize enabled, Exit disabled, and sorting blocked until
  ''' ProcessFinish_Local.
  ''' </summary>
  Friend Sub StartProcessing()
    Try
      dtStartTime = Now
      sbarWait.Visible = True
      sbarStatus.Text = "Processing . . ."
      sbarTimer.Text = "Elapsed Time: 00:00:00"

      'Prime Processed Queue
      qProcessQueue = New Queue(Of clsProcessFile)
      ' Each file gets SourceFileDate from its EXIF file date before it is queued.
      Do While cFiles.Count > 0
        Dim tFle As clsProcessFile = cFiles.Dequeue

        'Set file time
        tFle.SourceFileDate = tFle.EXIF_BasicInfo.FileDate

        'Add to Queue
        qProcessQueue.Enqueue(tFle)
      Loop
      ' Shows processed over queued, for example '0 OF 250' at the start; later updates show
      ' processed over queued plus processed.
      sbarProcStats.Text = ProcessedFiles.Count.ToString & " OF " & qProcessQueue.Count.ToString
      sbarProcStats.Visible = True

      'Define Processor
      Dim oProc As New clsProcessor(oProcOptions, New clsProcessor._UpdateGetNext(AddressOf ProcessUpdate_Remote), _
                                 New clsProcessor._Finished(AddressOf ProcessFinish_Remote), cDeletes, "~phPROCC")

      'Setting Thread - USES SINGLE THREAD DUE TO LACK OF MULTY TREAD SAFETY OF D2010 LIBS
      If oProcOptions.Sharing.CreateShareSet Then
        ' CreateShareSet selects the processor's ProcessShareSet entry point instead of
        ' ProcessPhotos. Both report back through the delegates given to oProc, and from here on
        ' only the thread refers to the processor.
        thProcess = New System.Threading.Thread(AddressOf oProc.ProcessShareSet)
      Else
        'Setting Thread - USES SINGLE THREAD DUE TO LACK OF MULTY TREAD SAFETY OF D2010 LIBS
        thProcess = New System.Threading.Thread(AddressOf oProc.ProcessPhotos)
      End If
      ' The name 'phProcessor' tells this thread apart from the 'phSingle' re-process thread.
      thProcess.Name = "phProcessor"

      'Set Flags
      bProcessing = True
      picCancel.Enabled = True
      picMinimize.Enabled = True
      picMinimize.Image = My.Resources.btnMinimize30
      picExit.Enabled = False
      picExit.Image = My.Resources.btnCancel_XRed30_Disabled
      ' While this is False, header clicks reset the list to unsorted instead of sorting it.
      bAllowSort = False

      'Toggle Stop Button
      picCancel.Image = My.Resources.btnStopHandRed50

      'Start Processing
      thProcess.Start()

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Worker for the bulk run. bProcessing tells FormClosing and the custom filter button that a run
  ''' is active.
  ''' </summary>
  Private thProcess As Thread
  Private bProcessing As Boolean = False

  ''' <summary>
  ''' Entry point the worker calls with each finished file. From the worker thread, Invoke runs
  ''' ProcessUpdate_Local on the UI thread and blocks the worker until it returns the next file, so
  ''' the list, dictionary and queue change only on the UI thread.
  ''' </summary>
  Public Function ProcessUpdate_Remote(ByVal tFileInfo As clsProcessFile) As clsProcessFile
    Try
      If Me.InvokeRequired Then
        'Call Thread Safe Version
        Dim tDlg As New clsProcessor._UpdateGetNext(AddressOf ProcessUpdate_Local)
        Return CType(Me.Invoke(tDlg, tFileInfo), clsProcessFile)
      Else
        'Call Direct Version
        Return ProcessUpdate_Local(tFileInfo)
      End If
    Catch ex As Exception
      ' An exception rethrown by ProcessUpdate_Local comes back through Invoke to this thread. The
      ' worker then receives the stop marker.
      Return New clsProcessFile With {.ProcessingFlag = 2}
    End Try
  End Function

  ''' <summary>
  ''' Stop request shared by the bulk and single runs. It is set by the Stop button, by confirming
  ''' close and by the license limit, read when choosing the next file, and cleared only in
  ''' ProcessFinish_Local.
  ''' </summary>
  Dim bCancel As Boolean = False
  ''' <summary>
  ''' Records one finished file and returns the next one. A file with an empty FullPath is not
  ''' recorded, but progress, timer and next-file selection still run, so such a call only advances
  ''' the display and returns the next file.
  ''' </summary>
  Public Function ProcessUpdate_Local(ByVal tFileInfo As clsProcessFile) As clsProcessFile
    Try
      'Change Main Form Displays
      If tFileInfo.EXIF_BasicInfo.FullPath.Length > 0 Then
        'Check License Limit for Trial Version *************************************************************
        If photoManager.iLicLevel <> 1 Then
          ' When the license level is not 1, the counter rises for each result containing code 1.
          ' At the 100th such file iPCount reaches 100: the run is flagged to stop and a modal
          ' notice appears, which also holds the worker because it is waiting on Invoke.
          If tFileInfo.ProcessingResults.Contains(1) Then iPCount += 1
          If iPCount > 99 Then
            bCancel = True
            Dim tDlg As New fCustomMsg
            tDlg.lbDragBar.Text = "TRIAL LICENSE LIMIT"
            tDlg.lbMsg01.Text = "Trial License Limit" & vbCrLf & vbCrLf & _
                                "While running in a TRIAL mode you can process 100 files at a time." & vbCrLf & _
                                "To activate your license please use the Registration Wizard on the application main window."
            tDlg.lbMsg01.Visible = True
            tDlg.lbMsg02.Visible = False
            tDlg.picOK.Visible = False
            tDlg.ShowDialog()
          End If
        End If

        ' Lower-casing gives paths that differ only in case a single entry. A repeated path keeps
        ' its first record, and a row is added only if the filter accepts the file.
        Dim tNKey As String = tFileInfo.EXIF_BasicInfo.FullPath.ToLower
        If Not ProcessedFiles.ContainsKey(tNKey) Then
          ProcessedFiles.Add(tNKey, tFileInfo)
        End If

        'Add Entry
        If ShowInfo(ProcessedFiles(tNKey)) Then
          If Not lstPicList.Items.ContainsKey(tNKey) Then
            'APPEND TO LIST
            Dim tName As New ListViewItem
            tName.Name = tNKey
            tName.Text = IO.Path.GetFileName(ProcessedFiles(tNKey).EXIF_BasicInfo.FullPath)
            tName.SubItems.Add(ProcessedFiles(tNKey).ResultString)
            tName.SubItems.Add(ProcessedFiles(tNKey).ProcessingMessages.Count.ToString)
            lstPicList.Items.Add(tName)
          End If
        End If
      End If

      'Update Progress Bar
      Dim fProgress As Single = CSng(ProcessedFiles.Count / (qProcessQueue.Count + ProcessedFiles.Count))
      ' Example: 30 processed and 70 queued gives 30 / 100 = 0.3, so the bar becomes 297 of 990
      ' pixels wide and the status reads '30 OF 100'.
      picProgress.Width = CInt(990.0F * fProgress)
      sbarProcStats.Text = ProcessedFiles.Count.ToString & " OF " & (qProcessQueue.Count + ProcessedFiles.Count).ToString

      'Update Timer
      Dim dtNow As Date = Now
      Dim tTotTime As TimeSpan = dtNow.Subtract(dtStartTime)
      ' Example: 3725 seconds elapsed shows as 01:02:05.
      sbarTimer.Text = "Elapsed Time: " & tTotTime.Hours.ToString("00") & ":" & tTotTime.Minutes.ToString("00") & ":" & tTotTime.Seconds.ToString("00")

      'Run GC On Long Process
      If ProcessedFiles.Count Mod 50 = 0 Then
        ' Runs when the processed count is a multiple of 50, such as 50 or 100, and also at 0.
        ' DoEvents lets pending UI messages run while the worker is waiting.
        GC.Collect()
        Application.DoEvents()
      End If

      'Get Next File
      If Not bCancel AndAlso qProcessQueue.Count > 0 Then
        ' Files still queued when cancel is set stay in qProcessQueue and are not handed out.
        Return qProcessQueue.Dequeue
      Else
        'Return Stopping Flag
        ' CANCEL IS TRUE OR NO MORE FILES REMAIN
        Dim tStFile As New clsProcessFile
        tStFile.ProcessingFlag = 3
        Return tStFile
      End If

    Catch ex As Exception
      Throw ex
    End Try
  End Function
  ''' <summary>
  ''' The worker calls this when its run ends. It marshals to the UI thread the same way as
  ''' ProcessUpdate_Remote, and any exception is dropped here.
  ''' </summary>
  Public Sub ProcessFinish_Remote(ByVal iResult As Integer)
    Try
      If Me.InvokeRequired Then
        'Call Thread Safe Version
        Dim tDlg As New clsProcessor._Finished(AddressOf ProcessFinish_Local)
        Me.Invoke(tDlg, iResult)
      Else
        'Call Direct Version
        ProcessFinish_Local(iResult)
      End If
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Returns the form to idle. It restores the window if minimized so the result is seen, clears
  ''' the stop and running flags, enables sorting and the custom filter, turns Stop and Minimize off
  ''' and Exit on, hides the progress bar, and reports the processed count.
  ''' </summary>
  Private Sub ProcessFinish_Local(ByVal iResult As Integer)
    Try
      'Show Form If Minimized After Finsh
      If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal

      bCancel = False
      bProcessing = False
      bAllowSort = True

      picCustomFilter.Enabled = True

      picCancel.Enabled = False
      picCancel.Image = My.Resources.StopHand_INACTIVE


      picExit.Enabled = True
      picExit.Image = My.Resources.btnCancel_XRed30

      picMinimize.Enabled = False
      picMinimize.Image = My.Resources.btnMinimize30_Disabled

      picProgress.Visible = False
      picProgressBack.Visible = False
      sbarWait.Visible = False
      sbarStatus.Text = "Ready"
      sbarProcStats.Text = "Processing Completed - " & ProcessedFiles.Count.ToString & " Files Processed"

    Catch ex As Exception
      ' If updating the controls fails, the flags are still reset, so closing, sorting and
      ' filtering behave as idle.
      bProcessing = False
      bAllowSort = True
      bCancel = False
      sbarWait.Visible = False
      sbarStatus.Text = "Ready"
    End Try
  End Sub

#End Region

#Region "***************** Single File Processing"

  ''' <summary>
  ''' Re-runs the one selected file with overwrite forced, on its own thread and queue, reporting
  ''' through SingleUpdate_Remote and SingleFinish_Remote. Does nothing unless exactly one row is
  ''' selected.
  ''' </summary>
  Friend Sub ProcessSingle()
    Try
      If lstPicList.SelectedItems.Count = 1 Then
        Me.Cursor = Cursors.AppStarting


        'Prime Single Processed Queue
        qSingleQueue = New Queue(Of clsProcessFile)
        ' The row's Name is the ProcessedFiles key, so the stored record object itself is queued
        ' again.
        Dim tFle As clsProcessFile = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name)

        'Clear Processing Results & Message
        tFle.ProcessingResults = New List(Of Integer)
        ' Replacing the result list drops every earlier code, including 11, so the file counts as
        ' not reviewed again. Its messages are kept, and a timestamped entry is appended.
        tFle.ProcessingMessages.Add("Attempting To Re-Process Current File (" & Now.ToString & ")")

        qSingleQueue.Enqueue(tFle)

        'Define Processor
        Dim oConfig As clsConfigOptions = oProcOptions.Clone
        ' Cloning keeps ForceOverwrite out of the options shared with the bulk run.
        oConfig.ForceOverwrite = True

        ' Passes a different prefix string to clsProcessor than the bulk run does, along with the
        ' single-file callbacks and the same cDeletes list.
        Dim oProc As New clsProcessor(oConfig, New clsProcessor._UpdateGetNext(AddressOf SingleUpdate_Remote), _
                                   New clsProcessor._Finished(AddressOf SingleFinish_Remote), cDeletes, "~phSPROCC")

        'Setting Thread - USES SINGLE THREAD DUE TO LACK OF MULTY TREAD SAFETY OF D2010 LIBS
        If oProcOptions.Sharing.CreateShareSet Then
          thSingle = New System.Threading.Thread(AddressOf oProc.ProcessShareSet)
        Else
          'Setting Thread - USES SINGLE THREAD DUE TO LACK OF MULTY TREAD SAFETY OF D2010 LIBS
          thSingle = New System.Threading.Thread(AddressOf oProc.ProcessPhotos)
        End If
        thSingle.Name = "phSingle"

        'Start Processing
        thSingle.Start()

      End If
    Catch ex As Exception

    End Try
  End Sub
  Private thSingle As Thread
  ''' <summary>
  ''' Same marshalling as ProcessUpdate_Remote, routed to the single-file handler; an exception
  ''' hands the worker a flag-2 file.
  ''' </summary>
  Public Function SingleUpdate_Remote(ByVal tFileInfo As clsProcessFile) As clsProcessFile
    Try
      If Me.InvokeRequired Then
        'Call Thread Safe Version
        Dim tDlg As New clsProcessor._UpdateGetNext(AddressOf SingleUpdate_Local)
        Return CType(Me.Invoke(tDlg, tFileInfo), clsProcessFile)
      Else
        'Call Direct Version
        Return SingleUpdate_Local(tFileInfo)
      End If
    Catch ex As Exception
      Return New clsProcessFile With {.ProcessingFlag = 2}
    End Try
  End Function

  ''' <summary>
  ''' Unlike ProcessUpdate_Local, this replaces an existing record with the returned file and
  ''' refreshes the row's result and message count. It also adds a missing row without consulting
  ''' ShowInfo, so a re-processed file is listed even if the filter would hide it.
  ''' </summary>
  Public Function SingleUpdate_Local(ByVal tFileInfo As clsProcessFile) As clsProcessFile
    Try
      'Change Main Form Displays
      If tFileInfo.EXIF_BasicInfo.FullPath.Length > 0 Then
        Dim tNKey As String = tFileInfo.EXIF_BasicInfo.FullPath.ToLower
        If Not ProcessedFiles.ContainsKey(tNKey) Then
          ProcessedFiles.Add(tNKey, tFileInfo)
        Else
          'Update Results
          ProcessedFiles(tNKey) = tFileInfo
        End If

        'Update Review Manager if available
        Try
          ' A freshly written target is taken off photoManager.DeletedPhotos, which is keyed by
          ' lower-cased target path. Failures here are ignored so the list update still happens.
          If photoManager.DeletedPhotos.ContainsKey(tFileInfo.TargetPath.ToLower) Then
            photoManager.DeletedPhotos.Remove(tFileInfo.TargetPath.ToLower)
          End If
        Catch ex As Exception
        End Try

        'Add Entry
        Dim tName As ListViewItem
        If Not lstPicList.Items.ContainsKey(tNKey) Then
          'APPEND TO LIST
          tName = New ListViewItem
          tName.Name = tNKey
          tName.Text = IO.Path.GetFileName(ProcessedFiles(tNKey).EXIF_BasicInfo.FullPath)
          tName.SubItems.Add(ProcessedFiles(tNKey).ResultString)
          tName.SubItems.Add(ProcessedFiles(tNKey).ProcessingMessages.Count.ToString)
          lstPicList.Items.Add(tName)
        Else
          ' Sub-item 1 holds the result string and sub-item 2 the message count, the order in
          ' which rows are built.
          tName = lstPicList.Items(tNKey)
          tName.SubItems(1).Text = ProcessedFiles(tNKey).ResultString
          tName.SubItems(2).Text = ProcessedFiles(tNKey).ProcessingMessages.Count.ToString
        End If
      End If

      'Get Next File
      If Not bCancel AndAlso qSingleQueue.Count > 0 Then
        ' The single queue holds at most one file; once it is handed out, or if bCancel is already
        ' set, the call returns the flag-3 stop file.
        Return qSingleQueue.Dequeue
      Else
        'Return Stopping Flag
        ' CANCEL IS TRUE OR NO MORE FILES REMAIN
        Dim tStFile As New clsProcessFile
        tStFile.ProcessingFlag = 3
        Return tStFile
      End If

    Catch ex As Exception
      Throw ex
    End Try
  End Function
  ''' <summary>
  ''' The worker's finish callback for re-processing, marshalled to the UI thread.
  ''' </summary>
  Public Sub SingleFinish_Remote(ByVal iResult As Integer)
    Try
      If Me.InvokeRequired Then
        'Call Thread Safe Version
        Dim tDlg As New clsProcessor._Finished(AddressOf SingleFinish_Local)
        Me.Invoke(tDlg, iResult)
      Else
        'Call Direct Version
        SingleFinish_Local(iResult)
      End If
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Deselecting and reselecting the same row raises SelectedIndexChanged, which reloads both
  ''' previews from the rewritten files. The cursor set in ProcessSingle is restored here.
  ''' </summary>
  Private Sub SingleFinish_Local(ByVal iResult As Integer)
    Try
      If lstPicList.SelectedItems.Count = 1 Then
        Dim iIndex As Integer = lstPicList.SelectedItems.Item(0).Index
        lstPicList.SelectedItems.Clear()
        lstPicList.Items(iIndex).Selected = True
      End If
      Me.Cursor = Cursors.Default
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "***************** Panel Controls"

  ''' <summary>
  ''' The panel buttons swap their images on press, hover and leave; closing goes through
  ''' fReview_FormClosing.
  ''' </summary>
  Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
    Try
      If e.Button = Windows.Forms.MouseButtons.Left Then picClose.Image = My.Resources.ExitSquare50_MClick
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

  ''' <summary>
  ''' Records the screen-space starting point of a drag. Screen coordinates are needed because the
  ''' label moves with the form, so its client coordinates would shift under the mouse.
  ''' </summary>
  Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Try
      If e.Button = MouseButtons.Left Then
        bDrag = True
        pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
        pntFStart = Me.Location
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Example: pressed at screen (500, 300) with the form at (100, 50); moving to (520, 310) places
  ''' the form at (120, 60).
  ''' </summary>
  Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
    Try
      If bDrag Then
        'Cursor location in screen coordinates
        Dim pntMLoad As Point = Me.lbDragBar.PointToScreen(New Point(e.X, e.Y))

        'Change in the cursor position from the load point
        Dim hDif As Integer = pntMLoad.X - pntMStart.X
        Me.Left = pntFStart.X + hDif

        'Change in the cursor position from the drop point
        Dim vDif As Integer = pntMLoad.Y - pntMStart.Y
        Me.Top = pntFStart.Y + vDif
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Ends the drag and runs FadeIn, which also clears TopMost; on failure the opacity is forced to
  ''' full.
  ''' </summary>
  Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
    Try
      bDrag = False
      FadeIn(1.0!)
    Catch ex As Exception
      bDrag = False
      Me.Opacity = 1.0
    End Try
  End Sub
  ''' <summary>
  ''' Lowers opacity in steps of 0.001 until it reaches sngOpacity, snapping to that value once 600
  ''' ms have passed. On a 32-bit OS the opacity is set to 1.0 and there is no fade.
  ''' </summary>
  Private Sub FadeOut(ByVal sngOpacity As Single)
    Try
      Dim dtStart As Date = Now
      If Not System.Environment.Is64BitOperatingSystem Then
        Me.Opacity = 1.0
        Exit Sub
      End If

      Do Until Me.Opacity <= sngOpacity
        Me.Opacity = Me.Opacity - 0.001

        If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
          Me.Opacity = sngOpacity
        End If
      Loop
    Catch ex As Exception

    End Try

  End Sub
  ''' <summary>
  ''' Raises opacity in steps of 0.002 until it is at least 0.99, snapping to 1.0 after 600 ms, then
  ''' drops TopMost. Starting from 0.6 this takes about 195 steps. On a 32-bit OS the opacity is set
  ''' straight to 1.0.
  ''' </summary>
  Private Sub FadeIn(ByVal sngOpacity As Single)
    Try
      Dim dtStart As Date = Now

      If Not System.Environment.Is64BitOperatingSystem Then
        Me.Opacity = 1.0
      Else
        Do Until Me.Opacity >= 0.99
          Me.Opacity = Me.Opacity + 0.002

          If Now.Subtract(dtStart).TotalMilliseconds > 600 Then
            Me.Opacity = 1.0
          End If
        Loop
      End If

      If Me.TopMost Then Me.TopMost = False
    Catch ex As Exception
      Me.Opacity = 1.0
    End Try
  End Sub

#End Region

  ''' <summary>
  ''' During a run, Yes sets the stop flag and lets the form close, while No or Cancel keeps it
  ''' open. When idle the form closes without asking.
  ''' </summary>
  Private Sub fReview_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Try
      If bProcessing Then
        If MsgBox("PROCESSING PHOTOS" & vbCrLf & vbCrLf & "Application still processing. Are you sure that you want to stop this process and exit?", MsgBoxStyle.YesNoCancel, "PHOTO PROCESSING STILL ACTIVE - WARNING") = MsgBoxResult.Yes Then
          bCancel = True
        Else
          e.Cancel = True
        End If
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Shapes the window, sets up the shared text alignment, applies the filter state, shortens the
  ''' tooltips if help is off, and starts the bulk run. Any exception, including a missing
  ''' oProcOptions, closes the form.
  ''' </summary>
  Private Sub fReview_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    Try
      'Get Rounded Corners
      Dim iCornerDiameter As Integer = 40
      Dim path As New System.Drawing.Drawing2D.GraphicsPath
      path.StartFigure()
      ' Only the top corners are rounded: two 90-degree arcs of diameter 40 along the top, then
      ' straight edges down the right, along the bottom and, when the figure closes, back up the
      ' left.
      path.AddArc(New Rectangle(0, 0, iCornerDiameter, iCornerDiameter), 180, 90)
      path.AddLine(iCornerDiameter \ 2, 0, Me.Width - iCornerDiameter, 0)
      path.AddArc(New Rectangle(Me.Width - iCornerDiameter, 0, iCornerDiameter, iCornerDiameter), -90, 90)
      path.AddLine(Me.Width, iCornerDiameter \ 2, Me.Width, Me.Height)
      path.AddLine(Me.Width, Me.Height, 0, Me.Height)
      path.CloseFigure()
      ' Setting Region clips both drawing and mouse input to this shape.
      Me.Region = New Region(path)
      path.Dispose()

      'Set Central Alignment
      sfCenter.Alignment = StringAlignment.Center
      ' sfCenter centers text both ways; it is used for header text and for the message-count
      ' column.
      sfCenter.LineAlignment = StringAlignment.Center

      'Synch User Options with Filter Flags
      SynchFilterFlags()

      'Short Tooltips
      If Not oProcOptions.ShowHelp Then ShortTTips()

      'Start Processing
      StartProcessing()

    Catch ex As Exception
      Me.Close()
    End Try
  End Sub

#Region "***************** Main Form Buttons"

  ''' <summary>
  ''' Opens the chosen preview in a modal full-screen form. The image is cloned so the viewer holds
  ''' its own bitmap while the preview can be disposed separately. Nothing is shown when the preview
  ''' is empty.
  ''' </summary>
  Private Sub LoadFullScreen(ByVal iImage As Integer)
    Try
      fFScreen = New fFullScreen
      Select Case iImage
        Case IMG_SOURCE
          If Not IsNothing(picSource.Image) Then
            fFScreen.LoadPic(CType(picSource.Image.Clone, Bitmap))
            fFScreen.ShowDialog()
          End If

        Case IMG_TARGET
          If Not IsNothing(picTarget.Image) Then
            fFScreen.LoadPic(CType(picTarget.Image.Clone, Bitmap))
            fFScreen.ShowDialog()
          End If
      End Select
      ' The viewer is disposed whichever case ran.
      fFScreen.Dispose()

    Catch ex As Exception

    End Try
  End Sub

  Private Sub lbInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbInfo.Click
  End Sub
  Private Sub picSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSource.Click
    Try
      LoadFullScreen(IMG_SOURCE)
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picTarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTarget.Click
    Try
      LoadFullScreen(IMG_TARGET)
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "***************** List View - Preview & Processing Status"

  ''' <summary>
  ''' Column and direction from the last header click, also read by DrawColumnHeader to draw the
  ''' sort icon.
  ''' </summary>
  Dim clmnItemSortColumn As ColumnHeader
  Dim iItemSortOrder As SortOrder
  Dim clmnOrderSortColumn As ColumnHeader
  Dim iOrderSortOrder As SortOrder
  ''' <summary>
  ''' False while a run is active: header clicks then reset the list to unsorted, and no sort icon
  ''' is drawn.
  ''' </summary>
  Dim bAllowSort As Boolean = False

  ''' <summary>
  ''' The first click on a column sorts ascending, and further clicks on the same column alternate
  ''' the direction. Each path appends a space to the header text. The current column is identified
  ''' by comparing header text, which still matches because both variables refer to the same
  ''' ColumnHeader.
  ''' </summary>
  Private Sub lstPicList_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstPicList.ColumnClick
    Try
      Me.Cursor = Cursors.WaitCursor
      Application.DoEvents()
      Dim clstView As ListView = DirectCast(sender, ListView)

      'Start Sort On Item Name 
      If bAllowSort Then

        Dim clmnThis As ColumnHeader = clstView.Columns(e.Column)
        If clmnItemSortColumn Is Nothing OrElse clmnItemSortColumn.Text <> clmnThis.Text Then
          clmnItemSortColumn = clmnThis
          iItemSortOrder = SortOrder.Ascending

          'Add Sort Indicator to Column 
          clmnItemSortColumn.Text &= " "

        ElseIf clmnThis.Equals(clmnItemSortColumn) Then
          If iItemSortOrder = SortOrder.Ascending Then
            iItemSortOrder = SortOrder.Descending

            'Add Sort Indicator to Column 
            clmnItemSortColumn.Text &= " "

          ElseIf iItemSortOrder = SortOrder.Descending Then
            iItemSortOrder = SortOrder.Ascending

            'Add Sort Indicator to Column 
            clmnItemSortColumn.Text = clmnItemSortColumn.Text.Trim
            clmnItemSortColumn.Text &= " "
          End If

        Else
          clmnItemSortColumn = clmnThis
          iItemSortOrder = SortOrder.Ascending

          'Add Sort Indicator to Column 
          clmnItemSortColumn.Text &= " "
        End If

        If iItemSortOrder <> SortOrder.None Then
          ' ListViewComparer receives the column index and direction, and Sort then reorders the
          ' rows.
          clstView.ListViewItemSorter = New ListViewComparer(e.Column, iItemSortOrder)
          clstView.Sort()
        Else
          clstView.Sorting = SortOrder.None
          clstView.Sort()
        End If

        ' Keeps the selected row in view after reordering.
        If clstView.SelectedItems.Count = 1 Then clstView.SelectedItems(0).EnsureVisible()
        Me.Cursor = Cursors.Default
      Else
        '************************ EVEN AT SORT NONE - THE LIST GOT JUMBLED *************************
        ' need to display the list unsorted!!!
        iItemSortOrder = SortOrder.None
        clstView.Sorting = iItemSortOrder
        clstView.Sort()
        ' WHY THIS WORKS IS A MYSTERY TO ME??????
      End If
      Me.Cursor = Cursors.Default

    Catch ex As Exception
      Me.Cursor = Cursors.Default
      ' Sort failures appear in the status-bar message pane, which becomes visible whenever its
      ' text is non-empty.
      sbarExMsg.Text = ex.Message
    End Try
  End Sub

  ''' <summary>
  ''' Draws the header text centered in teal. When sorting is allowed, an ascending or descending
  ''' icon is drawn in a square at the header's left edge, each side two pixels shorter than the
  ''' header height.
  ''' </summary>
  Private Sub lstPicList_DrawColumnHeader(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewColumnHeaderEventArgs) Handles lstPicList.DrawColumnHeader
    Try
      Dim clstView As ListView = DirectCast(sender, ListView)

      e.DrawBackground()
      'Draw Column Header Text
      e.Graphics.DrawString(e.Header.Text, fntColHeader, brColHeadBrush, e.Bounds, sfCenter)

      If Not IsNothing(clmnItemSortColumn) Then
        'Add sort indicator on sort column
        If clstView.Columns(e.ColumnIndex).Text = clmnItemSortColumn.Text Then
          Dim clmnSortRECT As New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Height - 2, e.Bounds.Height - 2)
          If bAllowSort Then
            If iItemSortOrder = SortOrder.Ascending Then
              e.Graphics.DrawImage(My.Resources.SortAscend02, clmnSortRECT)
            ElseIf iItemSortOrder = SortOrder.Descending Then
              e.Graphics.DrawImage(My.Resources.SortDescend01, clmnSortRECT)
            End If
          End If
        End If
      End If

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Holds the last gradient brush from DrawSubItem so it can be disposed before the next selected
  ''' cell is painted.
  ''' </summary>
  Private tSTBrush As Brush
  ''' <summary>
  ''' Removes the selection and resets the preview area. It hides the detail and rotate buttons,
  ''' disables the full-screen and EXIF buttons, and disposes both preview images to release their
  ''' bitmaps.
  ''' </summary>
  Private Sub ClearSelection()
    Try
      If lstPicList.SelectedItems.Count > 0 Then lstPicList.SelectedItems.Clear()
      picShowDetail.Visible = False

      picRotateLeft.Visible = False
      picRotateRight.Visible = False

      picFScreenTarget.Enabled = False
      picExifInfoTarget.Enabled = False
      picFScreenSource.Enabled = False
      picExifInfoSource.Enabled = False

      If Not IsNothing(picSource.Image) Then
        picSource.Image.Dispose()
        picSource.Image = Nothing
      End If
      If Not IsNothing(picTarget.Image) Then
        picTarget.Image.Dispose()
        picTarget.Image = Nothing
      End If

    Catch ex As Exception

    End Try
  End Sub

  Private Sub lstPicList_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstPicList.DrawItem
    Try
      ' The message button is shown only when one row is selected, the row's top is more than 19
      ' pixels from the list's top and bottom edges, and its file has messages; otherwise the
      ' button is hidden.
      If lstPicList.SelectedItems.Count = 1 Then
        If lstPicList.SelectedItems(0).Bounds.Top > 19 AndAlso lstPicList.SelectedItems(0).Bounds.Top < lstPicList.Height - 19 Then
          If ProcessedFiles.ContainsKey(e.Item.Name) AndAlso e.Item.Selected AndAlso Not picShowDetail.Visible Then
            picShowDetail.Visible = ProcessedFiles(e.Item.Name).ProcessingMessages.Count > 0
          End If
          Return
        End If
      End If
      picShowDetail.Visible = False
    Catch ex As Exception

    End Try
  End Sub
  Private Sub lstPicList_DrawSubItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewSubItemEventArgs) Handles lstPicList.DrawSubItem
    Try

      ' Selected cells get a vertical gradient with light text; other cells are white with dark
      ' text.
      If e.Item.Selected Then
        If Not IsNothing(tSTBrush) Then tSTBrush.Dispose()
        tSTBrush = New Drawing2D.LinearGradientBrush(e.Bounds, oLstSelectStartColor, oLstSelectEndColor, Drawing2D.LinearGradientMode.Vertical)
        e.Graphics.FillRectangle(tSTBrush, e.Bounds)
        ' Column 2, the message count, is centered. When the selected row draws this cell, the
        ' message button is moved to sit one pixel to the right of it, in the list's parent
        ' coordinates.
        If e.ColumnIndex = 2 Then
          e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.PaleTurquoise, e.Bounds, sfCenter)

          'Check For Details And Add Icon
          picShowDetail.Top = lstPicList.Top + e.Bounds.Y
          picShowDetail.Left = lstPicList.Left + e.Bounds.X + e.Bounds.Width + 1
        Else
          e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.PaleTurquoise, e.Bounds)
        End If

      Else
        e.Graphics.FillRectangle(Brushes.White, e.Bounds)
        If e.ColumnIndex = 2 Then
          e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.DarkSlateGray, e.Bounds, sfCenter)
        Else
          e.Graphics.DrawString(e.SubItem.Text, fntLItem, Brushes.DarkSlateGray, e.Bounds)
        End If
      End If

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Loads both previews for a single selected row whose key is in ProcessedFiles and sets the
  ''' action buttons from that file's state. A missing source file clears the source preview and
  ''' disables re-processing; a missing target clears the target preview and its buttons.
  ''' </summary>
  Private Sub lstPicList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPicList.SelectedIndexChanged
    Try
      If lstPicList.SelectedItems.Count = 1 AndAlso ProcessedFiles.ContainsKey(lstPicList.SelectedItems.Item(0).Name) Then
        Dim tPList As clsProcessFile = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name)

        If IO.File.Exists(tPList.EXIF_BasicInfo.FullPath) Then
          picSource.Load(tPList.EXIF_BasicInfo.FullPath)
          ToolTip1.SetToolTip(picSource, "Source Image" & vbCrLf & vbCrLf & tPList.EXIF_BasicInfo.FullPath)
          picFScreenSource.Enabled = True
          picExifInfoSource.Enabled = True

          'Enable / Disable Selected Flag
          If tPList.ProcessingResults.Contains(11) Then
            ' Code 11 is the mark added by picMarkReviewed_Click, so the Mark Reviewed button is
            ' disabled for files that already have it.
            picMarkReviewed.Enabled = False
            picMarkReviewed.Image = My.Resources.btnReviewed_Disabled
          Else
            picMarkReviewed.Enabled = True
            picMarkReviewed.Image = My.Resources.btnReviewed
          End If

          'Enable Reprocess
          picReProcess.Enabled = True
          picReProcess.Image = My.Resources.btnCopyOver

          'Setup Background
          If picSource.Image.Width > picSource.Image.Height Then
            ' Width greater than height picks the landscape backdrop; square or taller images get
            ' the portrait one.
            panSource.BackgroundImage = My.Resources.reviewPicBackL
          Else
            panSource.BackgroundImage = My.Resources.reviewPicBackP
          End If

        Else
          ToolTip1.SetToolTip(picSource, "")

          'Dispose Of Previous Image
          If Not IsNothing(picSource.Image) Then
            picSource.Image.Dispose()
            picSource.Image = Nothing
          End If

          'disable re-process flag
          picReProcess.Enabled = False
          picReProcess.Image = My.Resources.btnCopyOver_Disabled
        End If

        If IO.File.Exists(tPList.TargetPath) Then
          picTarget.Load(tPList.TargetPath)
          ToolTip1.SetToolTip(picTarget, "Target Image" & vbCrLf & vbCrLf & tPList.TargetPath)
          picFScreenTarget.Enabled = True
          picExifInfoTarget.Enabled = True

          'Setup Background
          If picTarget.Image.Width > picTarget.Image.Height Then
            panTarget.BackgroundImage = My.Resources.reviewPicBackL
          Else
            panTarget.BackgroundImage = My.Resources.reviewPicBackP
          End If

          ' The rotate buttons appear only for files with code 2 or 3 whose target exists.
          picRotateLeft.Visible = tPList.ProcessingResults.Contains(2) OrElse _
                                  tPList.ProcessingResults.Contains(3)
          picRotateRight.Visible = picRotateLeft.Visible
        Else
          ToolTip1.SetToolTip(picTarget, "")

          'Dispose Of Previous Image
          If Not IsNothing(picTarget.Image) Then
            picTarget.Image.Dispose()
            picTarget.Image = Nothing
          End If
          picFScreenTarget.Enabled = False
          picExifInfoTarget.Enabled = False
        End If
      Else
        'Disable Flags
        picMarkReviewed.Enabled = False
        ' Without a single valid selection the action buttons are disabled; the preview images
        ' themselves are left as they are.
        picMarkReviewed.Image = My.Resources.btnReviewed_Disabled
        picReProcess.Enabled = False
        picReProcess.Image = My.Resources.btnCopyOver_Disabled
        picRotateLeft.Visible = False
        picRotateRight.Visible = False
        picFScreenSource.Enabled = False
        picExifInfoSource.Enabled = False
      End If

    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "***************** Selected File Context Locks"

  ''' <summary>
  ''' Sets the stop flag, so the worker's next update call gets the stop file instead of another
  ''' queued file.
  ''' </summary>
  Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      bCancel = True

      tCntl.Image = My.Resources.btnStopHandRed30_MOver

    Catch ex As Exception

    End Try
  End Sub

  Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnStopHandRed30_MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnStopHandRed30_MOver
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' On leave, the inactive image is shown once the run has finished and the button is disabled.
  ''' </summary>
  Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      If tCntl.Enabled Then
        tCntl.Image = My.Resources.btnStopHandRed30
      Else
        tCntl.Image = My.Resources.StopHand_INACTIVE
      End If
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Shows all processing messages of the selected file in a modal dialog, each one followed by a
  ''' line of asterisks.
  ''' </summary>
  Private Sub picShowDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowDetail.Click
    Try
      Dim tPic As PictureBox = DirectCast(sender, PictureBox)
      tPic.Image = My.Resources.lstButton_View33x19

      If lstPicList.SelectedItems.Count = 1 Then
        Dim tFile As clsProcessFile = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name)
        'Show MSG
        If tFile.ProcessingMessages.Count > 0 Then
          Dim tDlg As New fReviewMsgs
          'Add Msgs
          For x As Integer = 0 To tFile.ProcessingMessages.Count - 1
            tDlg.txMessages.Text &= tFile.ProcessingMessages(x) & vbCrLf & "******************" & vbCrLf & vbCrLf
          Next
          tDlg.ShowDialog()
          tDlg.Dispose()
        End If
      End If

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picShowDetail_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picShowDetail.MouseDown
    Try
      Dim tPic As PictureBox = DirectCast(sender, PictureBox)
      tPic.Image = My.Resources.lstButton_View33x19_MClick

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picShowDetail_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowDetail.MouseEnter
    Try
      Dim tPic As PictureBox = DirectCast(sender, PictureBox)
      tPic.Image = My.Resources.lstButton_View33x19

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picShowDetail_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowDetail.MouseLeave
    Try
      Dim tPic As PictureBox = DirectCast(sender, PictureBox)
      tPic.Image = My.Resources.lstButton_View33x19_MOver

    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Clicking Show All while the custom filter is active only leaves custom mode and keeps bShowAll
  ''' as it was; otherwise the click toggles bShowAll.
  ''' </summary>
  Private Sub picShowAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowAll.Click, lbShowAll.Click
    Try
      'Toggle Flag
      If bUseCFilter Then
        bUseCFilter = False
      Else
        bShowAll = Not bShowAll
      End If

      'Synch Filters
      SynchFilterFlags()

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Each category handler toggles one flag and calls SynchFilterFlags, which redraws the boxes and
  ''' rebuilds the list.
  ''' </summary>
  Private Sub picShowRotated_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowRotated.Click, lbShowRotated.Click
    Try
      'Toggle Flag
      bShowRotated = Not bShowRotated

      'Synch Filters
      SynchFilterFlags()

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picShowFailed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowFailed.Click, lbShowFailed.Click
    Try
      'Toggle Flag
      bShowFailed = Not bShowFailed

      'Synch Filters
      SynchFilterFlags()

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picShowSkipped_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowSkipped.Click, lbShowSkipped.Click
    Try
      'Toggle Flag
      bShowSkipped = Not bShowSkipped

      'Synch Filters
      SynchFilterFlags()

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Toggles whether reviewed files, those with code 11, are hidden.
  ''' </summary>
  Private Sub picShowReviewed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picShowNotReviewed.Click, lbShowNotReviewed.Click
    Try
      'Toggle Flag
      bShowNotReviewed = Not bShowNotReviewed

      'Synch Filters
      SynchFilterFlags()

    Catch ex As Exception

    End Try
  End Sub

  Private Sub sbarExMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbarExMsg.Click
    Try
      sbarExMsg.Text = ""
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Keeps the error pane hidden whenever it has no text; clicking the pane clears the text and so
  ''' hides it.
  ''' </summary>
  Private Sub sbarExMsg_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbarExMsg.TextChanged
    Try
      sbarExMsg.Visible = sbarExMsg.Text.Length > 0
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Adds code 11 to the selected file. The row is then dropped if the filter now hides it, or its
  ''' result string is refreshed. The list and button are disabled during the change and re-enabled
  ''' afterwards, including on failure.
  ''' </summary>
  Private Sub picMarkReviewed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMarkReviewed.Click
    Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
    Try
      'Disable Control
      tCntl.Image = My.Resources.btnReviewed_MOver
      tCntl.Enabled = False
      lstPicList.Enabled = False

      If lstPicList.SelectedItems.Count = 1 Then
        Dim iIndex As Integer = lstPicList.SelectedItems.Item(0).Index
        Dim sKey As String = lstPicList.SelectedItems.Item(0).Name
        Dim tFle As clsProcessFile = ProcessedFiles(sKey)

        'Add Reviewed Flag
        If Not tFle.ProcessingResults.Contains(11) Then
          tFle.ProcessingResults.Add(11)
        End If

        'Remove From List If Disabled
        If Not ShowInfo(tFle) Then
          ' After removal, the row that followed takes over iIndex and is selected. Example:
          ' removing the row at index 2 of 5 selects the row that was at index 3. Removing the
          ' last row makes Items(iIndex) throw; the inner Catch ignores that and nothing is
          ' selected.
          lstPicList.Items.RemoveByKey(sKey)
          ClearSelection()
          Try
            If lstPicList.Items.Count > 0 Then lstPicList.Items(iIndex).Selected = True
          Catch ex As Exception
          End Try

        Else
          'Change Result String
          lstPicList.Items(sKey).SubItems(1).Text = tFle.ResultString
        End If

      End If

      'Enable Control
      tCntl.Enabled = lstPicList.SelectedItems.Count = 1
      lstPicList.Enabled = True

    Catch ex As Exception
      tCntl.Enabled = lstPicList.SelectedItems.Count = 1
      lstPicList.Enabled = True
    End Try
  End Sub
  Private Sub picMarkReviewed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMarkReviewed.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnReviewed_MClick
    Catch ex As Exception
    End Try
  End Sub
  Private Sub picMarkReviewed_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMarkReviewed.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnReviewed_MOver
    Catch ex As Exception
    End Try
  End Sub
  Private Sub picMarkReviewed_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMarkReviewed.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnReviewed
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Starts a single-file re-run for the selected row.
  ''' </summary>
  Private Sub picReProcess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReProcess.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCopyOver_MOver

      If lstPicList.SelectedItems.Count = 1 Then
        ProcessSingle()
      End If

    Catch ex As Exception

    End Try
  End Sub
  Private Sub picReProcess_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReProcess.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCopyOver_MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picReProcess_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReProcess.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCopyOver_MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picReProcess_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picReProcess.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCopyOver
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Opens the custom filter dialog, but only when no run is active, and dims the form to 0.6 while
  ''' it is open. OK stores the returned filter and switches to custom mode; any other result
  ''' returns to the checkbox flags. Both paths rebuild the list.
  ''' </summary>
  Private Sub picWMTextWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCustomFilter.Click
    Try
      If Not bProcessing Then
        Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
        tCntl.Image = My.Resources.btnSettings19

        Dim tDlg As New fReviewCustomFilter
        tDlg.oCustFilter = CustomFilter
        Opacity = 0.6

        'Get and Set Result Counts
        SetResultCounts(tDlg)

        If tDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
          CustomFilter = tDlg.oCustFilter

          'Show Custom Filters
          bUseCFilter = True
          SynchFilterFlags()
        Else
          bUseCFilter = False
          SynchFilterFlags()
        End If
        Opacity = 1.0
        tDlg.Dispose()
      End If

    Catch ex As Exception
      Opacity = 1.0
    End Try
  End Sub

  ''' <summary>
  ''' Appends a count in parentheses to each label of the dialog, such as ' (12)'. A file with
  ''' several codes is counted under each of them. Not Reviewed is the total minus files with code
  ''' 11, so 10 files with 3 reviewed shows 7. Because the labels are appended to, each call needs a
  ''' fresh dialog.
  ''' </summary>
  Private Sub SetResultCounts(ByVal tForm As fReviewCustomFilter)
    Try
      'ALL 
      Dim iBASE As Integer = ProcessedFiles.Count
      Dim iOK As Integer = 0, iRot As Integer = 0, iRotFail As Integer = 0
      Dim iSKip As Integer = 0, iDel As Integer = 0, iRSz As Integer = 0
      Dim iRSZFail As Integer = 0, iWM As Integer = 0, iWMFail As Integer = 0
      Dim iFail As Integer = 0, iRev As Integer = 0

      Dim oProcFile As clsProcessFile
      For Each oProcFile In ProcessedFiles.Values
        'COUNT RESULT ITEMS
        With oProcFile.ProcessingResults
          If .Contains(1) Then iOK += 1
          If .Contains(2) Then iRot += 1
          If .Contains(3) Then iRotFail += 1
          If .Contains(4) Then iSKip += 1
          If .Contains(6) Then iDel += 1
          If .Contains(9) Then iWM += 1
          If .Contains(10) Then iWMFail += 1
          If .Contains(7) Then iRSz += 1
          If .Contains(8) Then iRSZFail += 1
          If .Contains(5) Then iFail += 1
          If .Contains(11) Then iRev += 1
        End With
      Next

      tForm.lbAll.Text &= " (" & iBASE.ToString & ")"
      tForm.lbNoErrors.Text &= " (" & iOK.ToString & ")"
      tForm.lbRotated.Text &= " (" & iRot.ToString & ")"
      tForm.lbRotateFail.Text &= " (" & iRotFail.ToString & ")"
      tForm.lbExists.Text &= " (" & iSKip.ToString & ")"
      tForm.lbDeleted.Text &= " (" & iDel.ToString & ")"
      tForm.lbWatermark.Text &= " (" & iWM.ToString & ")"
      tForm.lbWatermarkFail.Text &= " (" & iWMFail.ToString & ")"
      tForm.lbResize.Text &= " (" & iRSz.ToString & ")"
      tForm.lbResizeFail.Text &= " (" & iRSZFail.ToString & ")"
      tForm.lbNotReviewed.Text &= " (" & (iBASE - iRev).ToString & ")"
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picWMTextWizard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCustomFilter.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnSettings19_MClick
    Catch ex As Exception
    End Try
  End Sub
  Private Sub picWMTextWizard_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCustomFilter.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnSettings19_MOver
    Catch ex As Exception
    End Try
  End Sub
  Private Sub picWMTextWizard_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCustomFilter.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnSettings19
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Shows a modal help message about filtering and sorting.
  ''' </summary>
  Private Sub picHelpWMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFilterHelp.Click
    Try
      'Show HINT
      Dim tDlg As New fCustomMsg
      tDlg.lbDragBar.Text = "PROCESSING RESULTS FILTERING HELP"
      tDlg.lbMsg01.Text = "Use check boxes above the processed file list for quick filtering of the processed files. " & _
                          "After the processing is finished you can use the 'Filter Wizard' (Gear Icon next to the check boxes) " & _
                          "for more filtering options with extended processing status selection. When the process is completed " & _
                          "you also can click on the column heading to sort by the column content."
      tDlg.lbMsg02.Text = ""
      tDlg.lbMsg02.Visible = False
      tDlg.picOK.Visible = False


      picFilterHelp.Image = My.Resources.btnHelp19
      tDlg.ShowDialog()
      tDlg.Dispose()

    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "***************** Rotate, Source Full Screen & Exif Code"

  ''' <summary>
  ''' Rotates the selected file's target image on disk. Left uses TransformRotate270 and right
  ''' TransformRotate90, because GDI+ rotation values turn clockwise. The row is then reselected so
  ''' SelectedIndexChanged reloads the previews from the rotated file.
  ''' </summary>
  Private Sub picRotateLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateLeft.Click, picRotateRight.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      If lstPicList.SelectedItems.Count = 1 Then
        Dim tPList As clsProcessFile = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name)

        Select Case tCntl.Name
          Case picRotateLeft.Name
            If IO.File.Exists(tPList.TargetPath) Then
              RotateAndSynch(tPList.TargetPath, EncoderValue.TransformRotate270)
              tCntl.Image = My.Resources.bntRotateLeft30MOver
            End If

          Case picRotateRight.Name
            If IO.File.Exists(tPList.TargetPath) Then
              RotateAndSynch(tPList.TargetPath, EncoderValue.TransformRotate90)
              tCntl.Image = My.Resources.bntRotateRight30MOver
            End If

        End Select

        'CLear and Re-Highlight
        lstPicList.SelectedItems.Clear()
        ' The row key is the lower-cased source path, the same key ProcessedFiles uses.
        lstPicList.Items(tPList.EXIF_BasicInfo.FullPath.ToLower).Selected = True
      End If

    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Routes both full-screen buttons through LoadFullScreen by control name.
  ''' </summary>
  Private Sub picFScreenSource_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFScreenSource.Click, picFScreenTarget.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.bntFullScreen30MOver

      Select Case tCntl.Name
        Case picFScreenSource.Name
          LoadFullScreen(IMG_SOURCE)
          tCntl.Image = My.Resources.bntFullScreen30

        Case picFScreenTarget.Name
          LoadFullScreen(IMG_TARGET)
          tCntl.Image = My.Resources.bntFullScreen30

      End Select
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picFScreenSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFScreenSource.MouseDown, picFScreenTarget.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.bntFullScreen30MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picFScreenSource_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFScreenSource.MouseEnter, picFScreenTarget.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.bntFullScreen30MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picFScreenSource_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFScreenSource.MouseLeave, picFScreenTarget.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.bntFullScreen30
    Catch ex As Exception

    End Try
  End Sub

  Private Sub picRotateLeft_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRotateLeft.MouseDown, picRotateRight.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      Select Case tCntl.Name
        Case picRotateLeft.Name
          tCntl.Image = My.Resources.bntRotateLeft30MClick
        Case picRotateRight.Name
          tCntl.Image = My.Resources.bntRotateRight30MClick
      End Select
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picRotateLeft_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateLeft.MouseEnter, picRotateRight.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      Select Case tCntl.Name
        Case picRotateLeft.Name
          tCntl.Image = My.Resources.bntRotateLeft30MOver
        Case picRotateRight.Name
          tCntl.Image = My.Resources.bntRotateRight30MOver
      End Select
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picRotateLeft_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotateLeft.MouseLeave, picRotateRight.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      Select Case tCntl.Name
        Case picRotateLeft.Name
          tCntl.Image = My.Resources.bntRotateLeft30
        Case picRotateRight.Name
          tCntl.Image = My.Resources.bntRotateRight30
      End Select
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Copies the file to a temporary name, releases the target preview, and passes the copy, the
  ''' original path and the direction to RotateSynchJPEG. A False result becomes an exception whose
  ''' message, with line breaks replaced by spaces, appears in the status bar. Empty or missing
  ''' paths do nothing.
  ''' </summary>
  Friend Sub RotateAndSynch(ByVal sFPath As String, ByVal iDirection As EncoderValue)
    Try
      Me.Cursor = Cursors.WaitCursor

      If sFPath.Length > 0 AndAlso IO.File.Exists(sFPath) Then
        Dim sExt As String = IO.Path.GetExtension(sFPath)
        ' The temporary name comes from commLib.NextFileName with prefix ~PHM and the original
        ' extension; doubled backslashes are collapsed to one.
        Dim ftPath As String = commLib.NextFileName(IO.Path.GetTempPath, "~PHM", sExt, 0).Replace("\\", "\")
        IO.File.Copy(sFPath, ftPath)

        'Remove Image Lock
        Try
          If Not IsNothing(picTarget.Image) Then
            picTarget.Image.Dispose()
            picTarget.Image = Nothing
          End If
        Catch ex As Exception

        End Try

        If Not RotateSynchJPEG(ftPath, sFPath, iDirection, True) Then
          Throw New ApplicationException("Picture Transformation Failed (1281)")
        End If

      End If
      Me.Cursor = Cursors.Default
    Catch ex As Exception
      Me.Cursor = Cursors.Default
      sbarExMsg.Text = ex.Message.Replace(vbCrLf, " ")
    End Try
  End Sub

  ''' <summary>
  ''' Shows EXIF details for the selected row's source or target file, depending on which button was
  ''' clicked. Nothing happens if the path is empty or the file is missing.
  ''' </summary>
  Private Sub picExifInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExifInfoSource.Click, picExifInfoTarget.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnExif30MOver

      Select Case tCntl.Name
        Case picExifInfoSource.Name
          'SOURCE File Exif
          If lstPicList.SelectedItems.Count = 1 Then
            Dim tPath As String = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name).EXIF_BasicInfo.FullPath
            If tPath.Length > 0 AndAlso IO.File.Exists(tPath) Then
              ShowExif(tPath)
              tCntl.Image = My.Resources.btnExif30
            End If
          End If

        Case picExifInfoTarget.Name
          'TARGER File Exif
          If lstPicList.SelectedItems.Count = 1 Then
            Dim tPath As String = ProcessedFiles(lstPicList.SelectedItems.Item(0).Name).TargetPath
            If tPath.Length > 0 AndAlso IO.File.Exists(tPath) Then
              ShowExif(tPath)
              tCntl.Image = My.Resources.btnExif30
            End If
          End If
      End Select

    Catch ex As Exception
      Me.Opacity = 1.0
    End Try
  End Sub
  Private Sub picExifInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExifInfoSource.MouseDown, picExifInfoTarget.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnExif30MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picExifInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExifInfoSource.MouseEnter, picExifInfoTarget.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnExif30MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picExifInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExifInfoSource.MouseLeave, picExifInfoTarget.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnExif30
    Catch ex As Exception

    End Try
  End Sub
  ''' <summary>
  ''' Opens the EXIF viewer as a view-only modal dialog and dims this form to 0.4 until it closes.
  ''' </summary>
  Private Sub ShowExif(ByVal sPath As String)
    Try
      Dim tDlg As New fExifInfo
      tDlg.sImgPath = sPath
      Opacity = 0.4
      tDlg.bViewOnly = True
      tDlg.ShowDialog()
      Opacity = 1.0
      tDlg.Dispose()
    Catch ex As Exception
      Opacity = 1.0
    End Try
  End Sub

  Private Sub picFilterHelp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilterHelp.MouseDown
    Try
      picFilterHelp.Image = My.Resources.btnHelp19_MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picFilterHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFilterHelp.MouseEnter
    Try
      picFilterHelp.Image = My.Resources.btnHelp19_MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picFilterHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFilterHelp.MouseLeave
    Try
      picFilterHelp.Image = My.Resources.btnHelp19
    Catch ex As Exception

    End Try
  End Sub

#End Region

#Region "***************** Close - Minimize"

  ''' <summary>
  ''' Minimize is enabled only during a run, and ProcessFinish_Local restores the window when the
  ''' run ends.
  ''' </summary>
  Private Sub picMinimize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnMinimize30
      Me.WindowState = FormWindowState.Minimized
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picMinimize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMinimize.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnMinimize30_MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picMinimize_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnMinimize30_MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picMinimize_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMinimize.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnMinimize30
    Catch ex As Exception

    End Try
  End Sub

  ''' <summary>
  ''' Exit is disabled during a run; closing goes through fReview_FormClosing.
  ''' </summary>
  Private Sub picExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.Click
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCancel_XRed30_MOver

      Me.Close()
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picExit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExit.MouseDown
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCancel_XRed30_MClick
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picExit_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseEnter
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCancel_XRed30_MOver
    Catch ex As Exception

    End Try
  End Sub
  Private Sub picExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picExit.MouseLeave
    Try
      Dim tCntl As PictureBox = DirectCast(sender, PictureBox)
      tCntl.Image = My.Resources.btnCancel_XRed30
    Catch ex As Exception

    End Try
  End Sub

#End Region

  ''' <summary>
  ''' Called from Load when ShowHelp is off, to replace the tooltips with short labels.
  ''' </summary>
  Private Sub ShortTTips()
    Try
      With ToolTip1
        .SetToolTip(picShowAll, "Show All")
        .SetToolTip(lbShowAll, "Sow All")
        .SetToolTip(picShowRotated, "Show Auto-Rotated")
        .SetToolTip(lbShowRotated, "Show Auto-Rotated")
        .SetToolTip(picShowFailed, "Show Failed")
        .SetToolTip(lbShowFailed, "Show Failed")
        .SetToolTip(picShowSkipped, "Show Skipped")
        .SetToolTip(lbShowSkipped, "Show Skipped")
        .SetToolTip(picShowNotReviewed, "Show Not Reviewed Only")
        .SetToolTip(lbShowNotReviewed, "Show Not Reviewed Only")
        .SetToolTip(picCancel, "Stop Processing")
        .SetToolTip(picShowDetail, "Processing Messages")
        .SetToolTip(picReProcess, "Re-Process File")
        .SetToolTip(picMarkReviewed, "Mark As Reviewed")
        .SetToolTip(picFScreenSource, "Full Screen")
        .SetToolTip(picFScreenTarget, "Full Screen")
        .SetToolTip(picExifInfoSource, "EXIF Info")
        .SetToolTip(picExifInfoTarget, "EXIF Info")
        .SetToolTip(picRotateLeft, "Rotate Left")
        .SetToolTip(picRotateRight, "Rotate Right")
      End With


    Catch ex As Exception

    End Try
  End Sub

End Class
