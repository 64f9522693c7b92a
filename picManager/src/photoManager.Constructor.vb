' Holds the form's shared state: flags and counters for photo loading, index-file handling, folder
' and file searches and drawing, plus its construction and disposal. The constructor builds the
' designer controls, and Dispose releases the component container before the base form's own
' cleanup.
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Drawing.Imaging

Imports picManager.cGlobals
Imports Twitterizer
Imports VelbeVel


Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend iLicLevel As Integer = 0
    Dim iProcOptionsTAB As Integer = TAB01
    Dim bLoadingPhoto As Boolean = False
    ''' <summary>
    ''' Resolves to the machine-wide common application data folder, so every user of the machine
    ''' shares it.
    ''' </summary>
    Dim sAppDataPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\phManager"
    Dim sBInfoPath As String = ApplicationDataPath & "\phManPicIDX.bin"
    Dim bLoadingBInfo As Boolean = False
    Dim bSynchingBInfo As Boolean = False
    Dim bReadingBInfo As Boolean = False
    Dim iGridCount As Integer = 0
    Dim bUpdateGLTTip As Boolean = False
    Dim bRunningFolderSearch As Boolean = False
    Dim bRunningFileSearch As Boolean = False
    Dim sScanHive As String = ""
    Dim sFolderSearchRoot As String = ""
    Dim iFiles As Integer = 0
    Dim iFolders As Integer = 0
    Dim sCurrentSearchHash As String = ""
    Dim CancelSearch As Boolean = False
    Dim StartNewSearch As Boolean = False
    Dim tagFont As New System.Drawing.Font("Segoe UI Semibold", 9, FontStyle.Bold)
    Dim bSuspendDraw As Boolean = False
    Dim iCheckRecursiveLevel As Integer = 0
    Dim bDrag As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, not during finalization, and
            ' only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because it sits in Finally, the base form is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
