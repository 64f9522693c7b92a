' Designer-generated partial class for a settings form that edits defaults: watermark text and
' graphic, title and author overwrite toggles, help icons, a status strip, a tooltip, and save and
' cancel pictures. Besides the controls, it keeps form state for gradient colours, the selected
' tab, the defaults object, and dragging the window. The constructor builds the controls, and
' Dispose releases the component container before the base form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fDefaults
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so handler methods can attach to its events with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents txWMText As System.Windows.Forms.TextBox
    Friend WithEvents picWMGetGraphic As System.Windows.Forms.PictureBox
    Friend WithEvents lbWMUseGraphic As System.Windows.Forms.Label
    Friend WithEvents txWMGraphicPath As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents picSourcePath As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents picHelpSource As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpDateFilter As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents panSTabProcOpt02 As System.Windows.Forms.Panel
    Friend WithEvents lbStab02 As System.Windows.Forms.Label
    Friend WithEvents panSTabProcOpt01 As System.Windows.Forms.Panel
    Friend WithEvents lbStab01 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents picExtraHelp As System.Windows.Forms.PictureBox
    Friend WithEvents lbExtraHelp As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents picTitleOverwrite As System.Windows.Forms.PictureBox
    Friend WithEvents lbTitleOverwrite As System.Windows.Forms.Label
    Friend WithEvents lbAuthorOverwrite As System.Windows.Forms.Label
    Friend WithEvents picAuthorOverwrite As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpTitle As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents sbarStripDefaults As System.Windows.Forms.StatusStrip
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents picWMTextWizard As System.Windows.Forms.PictureBox
    Friend WithEvents picHelpFSize As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

    Private iOpacityTrack As Integer = 0                        'Holds track bar position information during validation changes
    ''' <summary>
    ''' Declared Friend so code in the same assembly can assign it; it stays Nothing until something
    ''' does.
    ''' </summary>
    Friend oDefaults As helperClasses.clsConfigOptions          'Hold defaults class object
    Private sColor As Color = Color.LightSlateGray              'Start color for gradient
    Private eColor As Color = Color.DarkSlateGray               'End color for gradient
    ''' <summary>
    ''' These two colours have no initializer, so they hold Color.Empty until they are assigned.
    ''' </summary>
    Private colSelected As Color                                'Selected color for tab and process options
    Private colNoSelect As Color                                'Alternate color for tab and process options
    ''' <summary>
    ''' The two public constants name the tabs, so callers and iProcOptionsTAB compare against 1 or
    ''' 2 instead of bare numbers.
    ''' </summary>
    Public Const TAB01 As Integer = 1                           'Const for defining tab
    Public Const TAB02 As Integer = 2                           'Const for defining tab
    ''' <summary>
    ''' Starting at TAB01 makes the first tab the current one when the form opens.
    ''' </summary>
    Private iProcOptionsTAB As Integer = TAB01                  'Holds current process options tab
    Private bDrag As Boolean = False                            'Drag flag
    Private pntMStart As Point                                  'Mouse down location coordinate
    Private pntFStart As Point                                  'Mouse down Form location coordinate

    ''' <summary>
    ''' InitializeComponent runs first, so every WithEvents control exists before any other code
    ''' touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization and managed components are
            ' left alone. The null check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
