Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography

Imports velbeVel
Imports EXIF_Helper
Imports helperClasses
Imports Newtonsoft.Json

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " Main Form Info Declarations"

    'Note: the following identifiers are used to create a SubKey for HKCU(Current User).

    Public Const sRegKeyRoot As String = "SOFTWARE\\Custom BrideLor\\Photo Manager"
    ''' <summary>
    ''' A Public Const is copied into every place that uses it when that code is compiled. Changing
    ''' this value therefore changes the registry SubKey built from it, and settings saved under the
    ''' old key are no longer found.
    ''' </summary>
    Public Const sAppCode As String = "PHM"

    Protected Friend oLicense As velbeVel.clsVelbeVel

    'Twitter Globals'
    Dim oWebResponse As twtUserAuthInfo
    ''' <summary>
    ''' The default comparer for a Dictionary(Of String, ...) is ordinal and case-sensitive, so two
    ''' keys that differ only in letter case are separate entries. The dictionary is Nothing until
    ''' it is constructed.
    ''' </summary>
    Dim oUserAuthInfo As twtUserAuthInfo
    Dim cUserAuthInfos As Dictionary(Of String, twtUserAuthInfo)

    Dim oRLimit15 As twtRateLimit
    Dim oRLimit180 As twtRateLimit

    Friend oTUser As Twitterizer.TwitterUser

    ''' <summary>
    ''' The tab constants run from 1 to 4. iProcOptionsTAB starts at TAB01, the first options tab.
    ''' </summary>
    Public Const TAB01 As Integer = 1
    Public Const TAB02 As Integer = 2
    Public Const TAB03 As Integer = 3
    Public Const TAB04 As Integer = 4

    ''' <summary>
    ''' A SortedDictionary keeps its keys unique and enumerates them in ascending numeric order.
    ''' Adding a key that already exists throws, while assigning through the indexer replaces the
    ''' value.
    ''' </summary>
    Friend cJQualityTable As SortedDictionary(Of Integer, Integer)

#End Region

#Region " Defaults Section"
    'These declarations are used to save settings from session to session.

    Private oConfigOptions As clsConfigOptions

    '<--Defaults-->'
    Friend sDefaultsPath As String
    Private oDefaults As clsConfigOptions
    'This is a serialized version of the last selected (checked)settings.
    'It is stored in the APPDATA path as: <DefaultedSet.Xml>

    '<--sDeleted-->'
    Friend sDeletesPath As String
    ''' <summary>
    ''' Keys are full paths, compared case-sensitively by the default comparer, but Windows file
    ''' paths are not case-sensitive. The same file spelled with different letter case becomes two
    ''' entries, so build the path the same way every time it is stored or looked up.
    ''' </summary>
    Private cDeletes As Dictionary(Of String, clsDeletedPic)
    'This is a serialized version of photos that have been deleted by user.
    'It is a dictionary object that holds the Full path + filename of each photo removed by the user.
    'Each deleted photo will be recored as a clsDeletedPic object containing
    'it's original siginiture. So the end result is a dictionary object: (Of string, clsDeletedPic)
    'where the string = FilePath as original key and clsDeletedPic = object item contains signature info.

    Private oProcOpt As clsConfigOptions    'Process Options Structure/Object
    'New Object Structure that holds validated user 'Process Options'

#End Region

#Region " Data Structures"

    '<--BasicInfo-->'
    Private cBInfoLookUp As Dictionary(Of String, EXIF_Helper.exifBasicInfo)
    'This is a serialized version of the user selected photo set(s) 
    'basic exif info(thumnail image, title, description, author, dateTaken, cameraMake and model, Lens Stats, File Size and dimensions 
    'this info is stored here so that when the user gets it may not be necessary to reload the pic from the actual path. 
    'the thumbnail that is loaded is a watermarked version of the original large pic that that was used 
    'when the photo was first added for editing. 
    '
    'It is stored in the APPDATA/Data Path of your sAppDataPath and is always 
    'being updated when the application termimates or is shutdown. 
    'It is registered to application
    'As is read in by the application, it is deserialized from the PicData.Xml 

    'PicInfo Data List
    Private thBInfoLoad As System.Threading.Thread

    Private thBInfoSynch As System.Threading.Thread

    ''' <summary>
    ''' Queue(Of T) is not thread-safe. If the reader thread and the UI thread both touch this
    ''' queue, every Enqueue, Dequeue and Count must be wrapped in the same lock.
    ''' </summary>
    Private qBInfoQueue As Queue(Of String)
    Private thBInfoReader As System.Threading.Thread

#End Region

#Region " Thumbnail Grid View"

    ''' <summary>
    ''' This queue is Friend, so code outside this form can reach it. The same rule applies:
    ''' Queue(Of T) needs a shared lock whenever more than one thread enqueues or dequeues.
    ''' </summary>
    Friend qGridView As Queue(Of String)
    Friend fGrid As fGridView

    Private thGridLoader As System.Threading.Thread
    Private bLoadingGrid As Boolean

#End Region

#Region " File and Folder Search Vars"
    Private thFolderSearch As System.Threading.Thread
    Private thFileSearch As System.Threading.Thread

    ''' <summary>
    ''' Keys stay sorted by the default string comparer, which is culture-sensitive. Each value is a
    ''' Stack, so paths come off in the reverse of the order they were pushed.
    ''' </summary>
    Private cQImgSearch As SortedDictionary(Of String, Stack(Of String))
    ''' <summary>
    ''' A Stack pops last-in first-out. The most recently pushed root is searched first, and Pop or
    ''' Peek on an empty stack throws InvalidOperationException.
    ''' </summary>
    Private cQRootSearch As Stack(Of String)
    ''' <summary>
    ''' These TreeNode objects belong to trvSourceFiles. Windows Forms controls and their nodes must
    ''' be read or changed only on the thread that created the control, so a search thread has to go
    ''' through Invoke or BeginInvoke to use them.
    ''' </summary>
    Private cFirstLevelSubNDs As SortedDictionary(Of String, TreeNode)

#End Region

#Region " Working Vars"

    Private pntMStart As Point
    Private pntFStart As Point

#End Region

End Class
