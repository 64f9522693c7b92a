' Builds a tree of FileFolder nodes below a root path, keeping in the deeper levels only folders
' that hold matching files directly or somewhere beneath them. The public GetFolders lists the
' root's visible, non-system subfolders and hands them to the root callback. If subfolders are
' included, it then builds each branch with the recursive private GetFolders and passes it to the
' update callback one at a time. Each callback returns a Boolean that is stored in CancelScan, so
' any callback can stop the scan. The status-bar callback is called for every folder entered, and
' the completion callback receives a clsFileScanner result code and the gathered error messages.
Imports System.IO

Public Class clsDirScanner
    ''' <summary>
    ''' Holds the return value of the most recent callback; True stops the loops that test it.
    ''' </summary>
    Private CancelScan As Boolean = False
    Public Delegate Sub _SearchCompleted(ByVal iResult As Int32, ByVal sErrorMsgs As List(Of String))
    Private SearchCompleted As _SearchCompleted
    Public Delegate Function _SearchUpdate(ByVal tFldParent As FileFolder) As Boolean
    Private SearchUpdate As _SearchUpdate
    Public Delegate Function _FldRootUpdate(ByVal sParentName As String, ByVal cFirstSubs As SortedSet(Of String)) As Boolean
    Private RootUpdate As _FldRootUpdate
    Public Delegate Function _StatBarMessage(ByVal sMessage As String) As Boolean
    Private StatBarUpdate As _StatBarMessage
    Private oSrchOpt As helperClasses.clsFlSrchOptions
    ''' <summary>
    ''' Starts at RESULT_SUCCESS and is changed only when errors were logged or the scan was
    ''' canceled.
    ''' </summary>
    Private iResult As Int32 = 0
    Private cExMsgs As List(Of String)

    ''' <summary>
    ''' Returns True as soon as one candidate file is neither hidden nor system and, when
    ''' MinimumSize is set, larger than it. For example, with MinimumSize 500 and files of 200 and
    ''' 800 bytes, it returns True at the second file. Any exception, such as a missing folder,
    ''' yields False.
    ''' </summary>
    Public Shared Function CheckForFiles(ByVal sPath As String, ByVal oSrchOptions As helperClasses.clsFlSrchOptions) As Boolean
        Try
            Dim bResult As Boolean = False
            Dim cFiles As List(Of String)

            If oSrchOptions.Extensions.Count = 0 Then
                cFiles = New List(Of String)(Directory.GetFiles(sPath))
            Else
                cFiles = New List(Of String)
                For Each sExt As String In oSrchOptions.Extensions
                    ' Each extension is used as a Like pattern against the lowercased file name,
                    ' and the directory is listed once per pattern.
                    cFiles.AddRange(Array.FindAll(Directory.GetFiles(sPath), Function(f) Path.GetFileName(f).ToLower Like sExt.ToLower))
                Next
            End If

            Dim oFInfo As System.IO.FileInfo
            ' Only a MinimumSize of exactly zero skips the size test in this method.
            If oSrchOptions.MinimumSize = 0 Then
                For Each sFile In cFiles
                    oFInfo = New FileInfo(sFile)
                    If ((oFInfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden) And ((oFInfo.Attributes And FileAttributes.System) <> FileAttributes.System) Then
                        bResult = True
                    End If

                    If bResult Then Return bResult
                Next
            Else
                For Each sFile In cFiles
                    oFInfo = New FileInfo(sFile)
                    If ((oFInfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden) And ((oFInfo.Attributes And FileAttributes.System) <> FileAttributes.System) Then
                        If oFInfo.Length > oSrchOptions.MinimumSize Then
                            bResult = True
                        End If
                    End If

                    If bResult Then Return bResult
                Next
            End If
            Return bResult
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks only at direct children. Deeper levels still count, because each child's HasFiles
    ''' already includes its own subfolders; an empty SubFolders gives False.
    ''' </summary>
    Public Shared Function SubsHaveFiles(ByVal tFolder As FileFolder) As Boolean
        Try
            Dim bResult As Boolean = False
            For Each oSubFolder In tFolder.SubFolders.Values
                bResult = bResult OrElse oSubFolder.HasFiles
                If bResult Then Return bResult
            Next
            Return bResult
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private oFFolder As FileFolder
    ''' <summary>
    ''' Created on demand, so the path checks in GetFolders work even after the parameterless
    ''' constructor.
    ''' </summary>
    Public Property RootFolder() As FileFolder
        Get
            If IsNothing(oFFolder) Then
                oFFolder = New FileFolder
            End If
            Return oFFolder
        End Get
        Set(ByVal value As FileFolder)
            oFFolder = value
        End Set
    End Property

    ''' <summary>
    ''' The root's own files are not checked here, and top-level branches are sent to SearchUpdate
    ''' whether or not they have files, so the caller sees HasFiles and decides. cExMsgs is reset on
    ''' every call.
    ''' </summary>
    Public Sub GetFolders()
        cExMsgs = New List(Of String)
        Try
            If (Me.RootFolder.FolderPath.Trim.Length > 0) Then
                If Directory.Exists(Me.RootFolder.FolderPath) Then
                    Dim cDirs As SortedSet(Of String) = New SortedSet(Of String)

                    Dim oDirs() As String = Directory.GetDirectories(Me.RootFolder.FolderPath.Trim)
                    Dim oDirInfo As DirectoryInfo
                    For i As Integer = 0 To oDirs.Length - 1
                        oDirInfo = New DirectoryInfo(oDirs(i))
                        If ((oDirInfo.Attributes And FileAttributes.System) <> FileAttributes.System) And ((oDirInfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden) Then
                            cDirs.Add(oDirs(i))
                        End If
                    Next

                    ' The root callback gets the trimmed root path and the sorted full paths of
                    ' the visible top-level folders before any deeper scan starts.
                    Me.CancelScan = Me.RootUpdate.Invoke(Me.RootFolder.FolderPath.Trim, cDirs)

                    If Me.oSrchOpt.IncludeSubFolders Then
                        Dim oFF As FileFolder
                        For Each sDir As String In cDirs
                            oFF = GetFolders(sDir)
                            ' ParentPath is stored lowercased, which matches the lowercased keys
                            ' used for SubFolders.
                            oFF.ParentPath = Me.RootFolder.FolderPath.ToLower
                            Me.CancelScan = Me.SearchUpdate.Invoke(oFF)

                            ' A True from SearchUpdate stops the scan after the current branch;
                            ' branches already sent stay with the caller.
                            If Me.CancelScan Then Exit For
                        Next
                    End If

                End If

            End If

            ' Errors outrank cancellation here, so a canceled scan that also logged messages
            ' reports RESULT_WITH_ERRORS.
            If cExMsgs.Count > 0 Then
                Me.iResult = clsFileScanner.RESULT_WITH_ERRORS
            ElseIf Me.CancelScan Then
                Me.iResult = clsFileScanner.RESULT_CANCELED
            End If
            Me.SearchCompleted.Invoke(Me.iResult, Me.cExMsgs)
        Catch ex As Exception
            cExMsgs.Add(ex.Message)
            ' An exception escaping the walk is reported as RESULT_FAILED with its message
            ' appended.
            Me.SearchCompleted.Invoke(clsFileScanner.RESULT_FAILED, Me.cExMsgs)
        End Try
    End Sub


    ''' <summary>
    ''' The status-bar callback runs first, and its return value replaces CancelScan. A folder whose
    ''' subfolders cannot be listed is treated as having none. Each visible, non-system subfolder is
    ''' built recursively and kept only if it or a descendant has files, keyed by its lowercased
    ''' path.
    ''' </summary>
    Private Function GetFolders(ByVal sFolder As String) As FileFolder
        Try
            'Send StatBar Message
            Me.CancelScan = Me.StatBarUpdate.Invoke("Scanning: " & sFolder)

            Dim oReturn As FileFolder = New FileFolder(sFolder, Me.oSrchOpt.Extensions)
            Dim cSubs As SortedSet(Of String)
            Try
                cSubs = New SortedSet(Of String)(Directory.GetDirectories(sFolder))
            Catch ex As Exception
                cSubs = New SortedSet(Of String)
            End Try
            Dim [oF] As FileFolder
            Dim oInfo As DirectoryInfo
            For Each sDir As String In cSubs
                ' Cancellation is checked before each subfolder; a partly built branch is still
                ' returned and still gets its HasFiles computed.
                If Me.CancelScan Then Exit For
                oInfo = New DirectoryInfo(sDir)

                If ((oInfo.Attributes And FileAttributes.Hidden) <> FileAttributes.Hidden) AndAlso ((oInfo.Attributes And FileAttributes.System) <> FileAttributes.System) Then
                    [oF] = GetFolders(sDir)
                    If [oF].HasFiles OrElse SubsHaveFiles([oF]) Then
                        [oF].ParentPath = oReturn.FolderPath.ToLower
                        oReturn.SubFolders.Add(sDir.ToLower, [oF])
                    End If
                End If
            Next
            ' Because only children with files are kept, SubsHaveFiles is True whenever SubFolders
            ' is non-empty. For example, folder A with no matching files but a kept subfolder B
            ' gets A.HasFiles = True.
            oReturn.HasFiles = CheckForFiles(oReturn.FolderPath, Me.oSrchOpt) OrElse SubsHaveFiles(oReturn)

            Return oReturn
        Catch ex As Exception
            ' Other errors are logged, and an empty FileFolder is returned; its HasFiles is False,
            ' so the parent drops it.
            Me.cExMsgs.Add(ex.Message)
            Return New FileFolder
        End Try
    End Function

    Public Sub New()

    End Sub

    ''' <summary>
    ''' The root node is built with the extension list from the search options; the callbacks are
    ''' only stored, and GetFolders invokes them later.
    ''' </summary>
    Public Sub New(ByVal sNRoot As String, ByVal oNSrchOpt As helperClasses.clsFlSrchOptions, ByVal subUpdate As _SearchUpdate, ByVal subSetRoot As _FldRootUpdate, ByVal subCompleted As _SearchCompleted, ByVal subSBarCB As _StatBarMessage)
        Try
            Me.oSrchOpt = oNSrchOpt
            Me.RootFolder = New FileFolder(sNRoot, Me.oSrchOpt.Extensions)
            Me.RootUpdate = subSetRoot
            Me.SearchCompleted = subCompleted
            Me.SearchUpdate = subUpdate
            Me.StatBarUpdate = subSBarCB
        Catch ex As Exception

        End Try
    End Sub

End Class


''' <summary>
''' A node of the folder tree, holding its path, its name, its extension patterns and its kept
''' subfolders keyed by lowercased full path.
''' </summary>
Public Class FileFolder
    Private sParent As String
    Public Property ParentPath() As String
        Get
            If IsNothing(sParent) Then
                sParent = ""
            End If
            Return sParent
        End Get
        Set(ByVal value As String)
            ' The value is lowercased here, so ParentPath always compares with the lowercased
            ' SubFolders keys.
            sParent = value.ToLower
        End Set
    End Property

    Private cExts As List(Of String)
    Public Property Extensions() As List(Of String)
        Get
            If IsNothing(cExts) Then
                cExts = New List(Of String)
            End If
            Return cExts
        End Get
        Set(ByVal value As List(Of String))
            cExts = value
        End Set
    End Property

    Private sName As String
    Public Property Name() As String
        Get
            If IsNothing(sName) Then
                sName = ""
            End If
            Return sName
        End Get
        Set(ByVal value As String)
            sName = value
        End Set
    End Property

    Private bHasFiles As Boolean = False
    Public Property HasFiles() As Boolean
        Get
            Return bHasFiles
        End Get
        Set(ByVal value As Boolean)
            bHasFiles = value
        End Set
    End Property

    Private bR2Show As Boolean = False
    Public Property ReadyToShow() As Boolean
        Get
            Return bR2Show
        End Get
        Set(ByVal value As Boolean)
            ' Setting the flag pushes the same value down to every descendant before setting this
            ' node's own flag.
            For Each sf As FileFolder In Me.SubFolders.Values
                sf.ReadyToShow = value
            Next
            bR2Show = value
        End Set
    End Property

    Private cSubs As SortedDictionary(Of String, FileFolder)
    ''' <summary>
    ''' Created on first read; callers add children to the returned dictionary.
    ''' </summary>
    Public Property SubFolders() As SortedDictionary(Of String, FileFolder)
        Get
            If IsNothing(cSubs) Then
                cSubs = New SortedDictionary(Of String, FileFolder)
            End If
            Return cSubs
        End Get
        Set(ByVal value As SortedDictionary(Of String, FileFolder))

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
            ' Trimmed on assignment, so Name and directory calls never see surrounding blanks.
            sPath = value.Trim
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal sNPath As String, ByVal cNExtentions As List(Of String))
        Try
            Me.ParentPath = ""
            Me.FolderPath = sNPath
            ' Takes the whole last path part, so a folder named "trip.old"
            ' gets Name "trip.old".
            Me.Name = System.IO.Path.GetFileName(Me.FolderPath)
            ' The list is assigned by reference, so every node built from the same options shares
            ' one extension list.
            Me.Extensions = cNExtentions
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A child takes its parent's path as ParentPath (lowercased by the setter) and shares the
    ''' parent's extension list.
    ''' </summary>
    Public Sub New(ByVal sNPath As String, ByVal oNParent As FileFolder)
        Try
            Me.ParentPath = oNParent.FolderPath
            Me.FolderPath = sNPath
            Me.Name = System.IO.Path.GetFileName(Me.FolderPath)
            Me.Extensions = oNParent.Extensions
        Catch ex As Exception

        End Try
    End Sub
End Class
