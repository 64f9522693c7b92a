' Declares the controls and state of a Windows Forms dialog whose layout is built by
' InitializeComponent and which owns a components container that is released on disposal. Text
' boxes and labels show registration details, while private fields hold a license object, four key
' strings, a clip string and drag coordinates.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fRegisterSimple
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtRDaysLeft As System.Windows.Forms.TextBox
    Friend WithEvents txtRKey01 As System.Windows.Forms.TextBox
    Friend WithEvents txtRKey02 As System.Windows.Forms.TextBox
    Friend WithEvents txtRKey03 As System.Windows.Forms.TextBox
    Friend WithEvents txtRTLSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtRKey04 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents lblRDaysLeft As System.Windows.Forms.Label
    Friend WithEvents cmdRCancel As System.Windows.Forms.Button
    Friend WithEvents cmdRApply As System.Windows.Forms.Button
    Friend WithEvents cmdRReset As System.Windows.Forms.Button
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picLogoNew As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtRUserName As System.Windows.Forms.Label
    Friend WithEvents txtREMail As System.Windows.Forms.Label
    Friend WithEvents txtRSerialNo As System.Windows.Forms.Label
    Friend WithEvents txtRLevel As System.Windows.Forms.Label
    Friend WithEvents txtRCompany As System.Windows.Forms.Label

    ''' <summary>
    ''' Starts at 0 and can be set by any caller, unlike the Friend fields below, which are visible
    ''' only within the assembly.
    ''' </summary>
    Public iVariant As Integer = 0

    Friend sAppPath As String
    Friend sAppName As String
    Friend sUIAppCode As String
    ''' <summary>
    ''' Defaults to False until a caller in the assembly sets it.
    ''' </summary>
    Friend bAllowTrial As Boolean = False

    Private oCurLicense As clsVelbeVel
    ''' <summary>
    ''' The four key strings and sTLClip start empty rather than Nothing, so string operations on
    ''' them work before any value is assigned.
    ''' </summary>
    Private sK01 As String = ""
    Private sK02 As String = ""
    Private sK03 As String = ""
    Private sK04 As String = ""
    Private sTLClip As String = ""

    ''' <summary>
    ''' Drag state: bDrag starts False, and both Point fields stay at (0,0) until they are assigned.
    ''' </summary>
    Private bDrag As Boolean = False
    Private pntMStart As Point
    Private pntFStart As Point

    ''' <summary>
    ''' The constructor only builds the controls; the fields keep their initializer values.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form is disposed even if releasing the components
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call rather than from
            ' finalization, and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
