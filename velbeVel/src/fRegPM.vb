' Declares the controls and state of a Windows Forms license registration dialog: labels, text
' boxes and picture boxes for a four-part key, a serial, days left and a request panel of contact
' fields, plus a draggable title label. Four integer constants number the license types from 0 to
' 3, and iRequestType and iVariant both start at 0, equal to TYPE_TRIAL. The constructor's only
' step is InitializeComponent, and Dispose frees the designer's component container before handing
' off to the base form.
Imports System.Environment
Imports RegHelper
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fRegPM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a different control to
    ''' one of these fields moves its handlers to that control.
    ''' </summary>
    Friend WithEvents lbRLicLevel As System.Windows.Forms.Label
    Friend WithEvents picKeyPaste As System.Windows.Forms.PictureBox
    Friend WithEvents lblTLSerial As System.Windows.Forms.Label
    Friend WithEvents txRDaysLeft As System.Windows.Forms.TextBox
    Friend WithEvents txRKey01 As System.Windows.Forms.TextBox
    Friend WithEvents txRKey02 As System.Windows.Forms.TextBox
    Friend WithEvents txRKey03 As System.Windows.Forms.TextBox
    Friend WithEvents txRTLSerial As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txRKey04 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents lblRDaysLeft As System.Windows.Forms.Label
    Friend WithEvents panRequest As System.Windows.Forms.Panel
    Friend WithEvents txROrder As System.Windows.Forms.TextBox
    Friend WithEvents txRCompany As System.Windows.Forms.TextBox
    Friend WithEvents txRFName As System.Windows.Forms.TextBox
    Friend WithEvents txREmail As System.Windows.Forms.TextBox
    Friend WithEvents txRLName As System.Windows.Forms.TextBox
    Friend WithEvents picRBack As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents picRCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picRPhone As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents picREmail As System.Windows.Forms.PictureBox
    Friend WithEvents txRComments As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picRGotKey As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label

    ''' <summary>
    ''' The codes rise from trial to pro plus, and as Public constants they can be read from outside
    ''' as fRegPM.TYPE_PRO and so on.
    ''' </summary>
    Public Const TYPE_TRIAL As Integer = 0
    Public Const TYPE_TL As Integer = 1
    Public Const TYPE_PRO As Integer = 2
    Public Const TYPE_PRO_PLUS As Integer = 3

    'Internals
    Private iRequestType As Integer = 0
    ''' <summary>
    ''' iVariant is Public while the other settings are Friend, so it is the only one that code
    ''' outside this assembly can set.
    ''' </summary>
    Public iVariant As Integer = 0
    Friend sAppPath As String
    Friend sAppName As String
    Friend sUIAppCode As String
    Friend bAllowTrial As Boolean = False

    ''' <summary>
    ''' oCurLicense has no initializer, so it stays Nothing until assigned, and any read before that
    ''' must check for Nothing.
    ''' </summary>
    Private oCurLicense As clsVelbeVel

    Private sK01 As String = ""
    Private sK02 As String = ""
    Private sK03 As String = ""
    Private sK04 As String = ""

    Private sTLClip As String = ""

    'Dragbar
    Dim bDrag As Boolean = False
    ''' <summary>
    ''' Dim at class level makes these Private, and as Point structures they start at (0, 0).
    ''' </summary>
    Dim pntMStart As Point
    Dim pntFStart As Point

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally ensures MyBase.Dispose still runs if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' if it was created; a finalizer call skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
