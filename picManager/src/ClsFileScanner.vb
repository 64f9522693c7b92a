' Scans one folder at a time for visible files, while the caller decides which folder comes next.
' FetchFiles first calls the update callback with an empty clsScanFolder and an empty set to get
' the first clsNextFolder. It then loops, listing the files of each requested folder and handing
' them back through the same callback, which returns the next instruction. clsNextFolder carries
' that instruction (path, hive key, status), and clsScanFolder copies its path and key so the
' callback knows which folder a returned file set belongs to. A finished or canceled status ends
' the loop, and the completion callback then gets a result code and the collected error messages.
Imports System.IO

Public Class clsFileScanner
    ''' <summary>
    ''' The STATUS_ values are set by the update callback on clsNextFolder to steer the loop:
    ''' continue scans FolderPath, wait sleeps one second and asks again, and finished or canceled
    ''' ends the scan.
    ''' </summary>
    Public Const STATUS_CONTINUE As Integer = 0
    Public Const STATUS_FINISHED As Integer = 1
    Public Const STATUS_CANCELED As Integer = 2
    Public Const STATUS_WAIT As Integer = 3

    ''' <summary>
    ''' The RESULT_ codes are passed to completion callbacks, and clsDirScanner and clsGridLoader
    ''' reuse them as well.
    ''' </summary>
    Public Const RESULT_SUCCESS As Integer = 0
    Public Const RESULT_WITH_ERRORS As Integer = 1
    Public Const RESULT_FAILED As Integer = 2
    Public Const RESULT_CANCELED As Integer = 3

    Public Delegate Sub _SearchCompleted(ByVal iResult As Int32, ByVal sErrorMsgs As List(Of String))
    Private SearchCompleted As _SearchCompleted
    ''' <summary>
    ''' The update callback both receives results and returns the next instruction. It is called
    ''' once before any scanning, and again after every pass of the loop, including wait passes,
    ''' where the set is empty.
    ''' </summary>
    Public Delegate Function _SearchUpdate(ByVal oScanFolder As clsScanFolder, ByVal cFiles As SortedSet(Of String)) As clsNextFolder
    Private SearchUpdate As _SearchUpdate
    Private CancelScan As Boolean = False
    Private cExMsgs As List(Of String)

    Private oSrchOpt As helperClasses.clsFlSrchOptions

    Public Sub New()

    End Sub

    Public Sub New(ByVal oNSrchOptions As helperClasses.clsFlSrchOptions, ByVal cbUpdate As _SearchUpdate, ByVal cbCompleted As _SearchCompleted)
        Try
            Me.oSrchOpt = oNSrchOptions
            Me.cExMsgs = New List(Of String)
            Me.SearchCompleted = cbCompleted
            Me.SearchUpdate = cbUpdate
        Catch ex As Exception

        End Try
    End Sub

    Public Sub FetchFiles()
        ' bCompleted keeps the outer Catch from reporting completion a second time when the
        ' completion callback itself throws.
        Dim bCompleted As Boolean = False
        Try

            Dim oNext As clsNextFolder
            Dim cNFiles As SortedSet(Of String)

            cNFiles = New SortedSet(Of String)

            oNext = Me.SearchUpdate.Invoke(New clsScanFolder, cNFiles)

            ' oCurScan records the folder handled in the current pass, so the next callback can
            ' pair the file set with its folder; it is rebuilt from each returned clsNextFolder.
            Dim oCurScan As clsScanFolder = New clsScanFolder(oNext)

            Dim cFiles() As String

            Dim oFile As FileInfo
            ' Because the ScanStatus setter maps unknown values to canceled, only continue and
            ' wait keep this loop running.
            While Not oNext.ScanStatus = STATUS_CANCELED And Not oNext.ScanStatus = STATUS_FINISHED
                ' A fresh set is made on each pass, so the callback may keep the set it was given
                ' last time.
                cNFiles = New SortedSet(Of String)

                If oNext.ScanStatus = STATUS_WAIT Then
                    Threading.Thread.Sleep(1000)
                Else
                    ' An empty or missing path is not treated as an error: the pass sleeps 300 ms
                    ' and reports an empty set.
                    If oNext.FolderPath.Length > 0 AndAlso Directory.Exists(oNext.FolderPath) Then
                        Try

                            ' With no extensions every file qualifies. Otherwise each entry is
                            ' used as a VB Like pattern against the lowercased file name, with the
                            ' pattern lowercased too, so matching ignores case.
                            If (Me.oSrchOpt.Extensions.Count = 0) Then
                                cFiles = System.IO.Directory.GetFiles(oNext.FolderPath)
                                For i As Integer = 0 To cFiles.Length - 1
                                    oFile = New IO.FileInfo(cFiles(i))
                                    ' Hidden files are skipped. MinimumSize is a strict lower
                                    ' bound: with 100, a 100-byte file is dropped and a 101-byte
                                    ' file is kept. A value of zero or less disables the size
                                    ' test.
                                    If (oFile.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                                        If (Me.oSrchOpt.MinimumSize > 0) Then
                                            If oFile.Length > Me.oSrchOpt.MinimumSize Then
                                                cNFiles.Add(cFiles(i))
                                            End If
                                        Else
                                            cNFiles.Add(cFiles(i))
                                        End If

                                    End If
                                Next

                            Else
                                For Each sExt As String In Me.oSrchOpt.Extensions
                                    ' The directory is listed once per pattern; a file that
                                    ' matches two patterns is stored once, because the SortedSet
                                    ' ignores duplicates.
                                    cFiles = Array.FindAll(System.IO.Directory.GetFiles(oNext.FolderPath), Function(f) IO.Path.GetFileName(f).ToLower Like sExt.ToLower)
                                    For i As Integer = 0 To cFiles.Length - 1
                                        oFile = New IO.FileInfo(cFiles(i))
                                        If (oFile.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden Then
                                            If (Me.oSrchOpt.MinimumSize > 0) Then
                                                If oFile.Length > Me.oSrchOpt.MinimumSize Then
                                                    cNFiles.Add(cFiles(i))
                                                End If
                                            Else
                                                cNFiles.Add(cFiles(i))
                                            End If
                                        End If
                                    Next
                                Next
                            End If

                        Catch ex As Exception
                            ' An error in one folder is recorded and the scan moves on, and files
                            ' added before the error are still reported.
                            Me.cExMsgs.Add(ex.Message)
                        End Try

                    Else
                        Threading.Thread.Sleep(300)
                    End If
                End If
                cFiles = Nothing
                ' The set reported here belongs to oCurScan, which is the folder chosen by the
                ' previous callback.
                oNext = Me.SearchUpdate.Invoke(oCurScan, cNFiles)
                oCurScan = New clsScanFolder(oNext)
            End While
            Dim iResult As Integer
            ' Cancellation outranks errors, so a canceled run that also logged messages reports
            ' RESULT_CANCELED.
            If Me.CancelScan OrElse oNext.ScanStatus = STATUS_CANCELED Then
                iResult = RESULT_CANCELED
            ElseIf Me.cExMsgs.Count > 0 Then
                iResult = RESULT_WITH_ERRORS
            Else
                iResult = RESULT_SUCCESS
            End If
            bCompleted = True
            Me.SearchCompleted.Invoke(iResult, Me.cExMsgs)
        Catch ex As Exception
            If Not bCompleted Then
                bCompleted = True
                Try
                    Me.cExMsgs.Add(ex.Message)
                    ' Any exception escaping the loop, including one thrown by the update
                    ' callback, ends the scan with RESULT_FAILED and its message appended.
                    Me.SearchCompleted.Invoke(RESULT_FAILED, Me.cExMsgs)
                Catch ex2 As Exception

                End Try
            End If
        End Try
    End Sub
End Class

''' <summary>
''' The instruction returned by the update callback: which folder to scan next and whether to go on.
''' </summary>
Public Class clsNextFolder
    Public Sub New()

    End Sub

    Private sHive As String
    ''' <summary>
    ''' Unset string properties read as an empty string, so the scanner's Length test never meets
    ''' Nothing.
    ''' </summary>
    Public Property HiveKey() As String
        Get
            If IsNothing(sHive) Then
                sHive = ""
            End If
            Return sHive
        End Get
        Set(ByVal value As String)
            sHive = value
        End Set
    End Property

    Private sPath As String
    Public Property FolderPath() As String
        Get
            If IsNothing(sPath) Then
                sPath = ""
            End If
            Return sPath
        End Get
        Set(ByVal value As String)
            sPath = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to continue, so a new instance means scan FolderPath.
    ''' </summary>
    Private iStatus As Int32 = clsFileScanner.STATUS_CONTINUE
    Public Property ScanStatus() As Integer
        Get
            Return iStatus
        End Get
        Set(ByVal value As Integer)
            ' Any value outside continue, finished and wait, for example 7, is stored as
            ' STATUS_CANCELED, so an unexpected value stops the scan instead of looping.
            Select Case value
                Case Is = clsFileScanner.STATUS_CONTINUE, clsFileScanner.STATUS_FINISHED, clsFileScanner.STATUS_WAIT
                    iStatus = value
                    Exit Select
                Case Else
                    iStatus = clsFileScanner.STATUS_CANCELED
                    Exit Select
            End Select
        End Set
    End Property

End Class

''' <summary>
''' A snapshot of the folder being scanned, handed to the update callback next to its file set.
''' </summary>
Public Class clsScanFolder
    Private sPath As String

    Public Property FolderPath() As String
        Get
            If IsNothing(sPath) Then
                sPath = ""
            End If
            Return sPath
        End Get
        Set(ByVal value As String)
            sPath = value
        End Set
    End Property

    Private sHive As String

    Public Property HiveKey() As String
        Get
            If IsNothing(sHive) Then
                sHive = ""
            End If
            Return sHive
        End Get
        Set(ByVal value As String)
            sHive = value
        End Set
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Copies through the clsNextFolder getters, so unset values arrive as empty strings.
    ''' </summary>
    Public Sub New(ByVal tNFolder As clsNextFolder)
        Try
            Me.sPath = tNFolder.FolderPath
            Me.sHive = tNFolder.HiveKey
        Catch ex As Exception

        End Try
    End Sub
End Class
