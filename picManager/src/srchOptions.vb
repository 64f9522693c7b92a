' Shows a borderless, draggable dialog that edits a clsFlSrchOptions object in place: its list of
' file extensions, a minimum file size (three presets or a custom value) and whether subfolders
' are included. The caller assigns oFileSearchOptions and then calls InitializeForm, which fills
' the controls from the object through the Synch methods and records a hash of the starting state.
' Every click or text handler writes straight into the options object and then calls the matching
' Synch method, so the controls always redraw from the object rather than keeping their own state.
' Save stores a second hash and returns OK, Cancel and Close return Cancel, and edits made before
' either are already in the object.
Imports EXIF_Helper
Imports helperClasses
Imports System.Runtime.InteropServices
Imports velbeVel
Imports System.Windows.Forms
Public Class srchOptions

    ''' <summary>
    ''' True only between a left-button MouseDown and the MouseUp on the drag bar, and MouseMove
    ''' moves the form only while it is set.
    ''' </summary>
    Dim bDrag As Boolean = False
    ''' <summary>
    ''' Cursor position in screen coordinates when the drag began. Each move is measured from here,
    ''' not from the previous move.
    ''' </summary>
    Dim pntMStart As Point
    ''' <summary>
    ''' Form location when the drag began. The new location is this plus the total cursor offset, so
    ''' small errors do not build up over many MouseMove events.
    ''' </summary>
    Dim pntFStart As Point

    ''' <summary>
    ''' public options class
    ''' </summary>
    ''' <remarks></remarks>
    Friend oFileSearchOptions As clsFlSrchOptions

    ''' <summary>
    ''' hash string of the original options object
    ''' </summary>
    ''' <remarks></remarks>
    Friend sOriginalHash As String = ""


    ''' <summary>
    ''' hash string of the option object after possible changes
    ''' </summary>
    ''' <remarks></remarks>
    Friend sResultHash As String = ""

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' MouseDown is wired here with AddHandler, while MouseMove and MouseUp use Handles
        ' clauses. All three drag events reach this form either way.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

#Region "drag and fade functions"
    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Screen coordinates are needed because the label moves with the form. Client
                ' coordinates would change under a still cursor after each move and make the form
                ' jitter.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If bDrag = True Then
                Dim pntM As Point = lbDragBar.PointToScreen(New Point(e.X, e.Y))

                ' Example: the drag starts with the cursor at screen (500,300) and the form at
                ' (200,100). When the cursor reaches (530,290), Left becomes 200+30=230 and Top
                ' becomes 100-10=90.
                Dim pntInt As Integer = pntM.X - pntMStart.X
                Me.Left = pntFStart.X + pntInt

                pntInt = pntM.Y - pntMStart.Y
                Me.Top = pntFStart.Y + pntInt

            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Lowers Opacity in a busy loop until it reaches the target. On a 32-bit OS it sets full
    ''' opacity and returns without fading.
    ''' </summary>
    Private Sub FadeOut(ByVal sngOpacity As Single)
        'for if this doesn't cause flickering
        Try
            Dim dtmStartTime As Date = Now
            If Environment.Is64BitOperatingSystem = False Then
                Me.Opacity = 1
                Exit Sub
            End If
            Do Until Me.Opacity <= sngOpacity
                Me.Opacity -= 0.00001
                ' The 600 ms wall-clock check bounds the loop: once it passes, Opacity is set to
                ' the target, which meets the exit condition whatever the step size does.
                If Now.Subtract(dtmStartTime).TotalMilliseconds > 600 Then
                    Me.Opacity = sngOpacity
                End If
            Loop
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Raises Opacity to 1 in a busy loop with the same 600 ms cap, then clears TopMost. On a
    ''' 32-bit OS Opacity is set to 1 first, so the loop does not run.
    ''' </summary>
    Private Sub FadeIn(ByVal sngOpacity As Single)
        'For if this doesn't cause flicks
        Try
            Dim dtmStartTime As Date = Now
            If System.Environment.Is64BitOperatingSystem = False Then
                Me.Opacity = 1
            End If
            Do Until Me.Opacity >= 1
                Me.Opacity += 0.0001
                If Now.Subtract(dtmStartTime).TotalMilliseconds > 600 Then
                    Me.Opacity = 1
                End If
            Loop
            ' Any TopMost setting is cleared the first time FadeIn finishes, including when
            ' Opacity was already 1 and the loop was skipped.
            If Me.TopMost = True Then
                Me.TopMost = False
            End If
        Catch ex As Exception
            ' On any error the form is made fully opaque, so a failure never leaves it partly
            ' transparent.
            Me.Opacity = 1
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Ends the drag and calls FadeIn. When Opacity is already 1, the only visible effect of FadeIn
    ''' is clearing TopMost.
    ''' </summary>
    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            bDrag = False
            FadeIn(1)

        Catch ex As Exception
            bDrag = False
            Me.Opacity = 1
            Exit Sub
        End Try
    End Sub
    Private Sub srchOptions_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Try
            ' Restores full opacity whenever the form gains focus while partly transparent.
            If Me.Opacity < 1 Then
                FadeIn(1)
            Else

            End If
        Catch ex As Exception
            Me.Opacity = 1
            Exit Sub
        End Try
    End Sub
#End Region


    Private Sub srchOptions_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'give the form rounded corners
        Try

            ' x is the diameter of each corner arc, so each rounded corner has a radius of 20
            ' pixels.
            Dim x As Integer = 40

            Dim gp As New Drawing2D.GraphicsPath()
            gp.StartFigure()
            ' The top-left arc starts at 180 degrees and sweeps 90 to the top edge. The top-right
            ' arc starts at -90 degrees and sweeps 90 down to the right edge. The bottom corners
            ' stay square.
            gp.AddArc(New Rectangle(0, 0, x, x), 180, 90)

            ' Example: with Width 300, the straight top edge runs from x=20 to x=260, and the
            ' right arc fills the box from 260 to 300.
            gp.AddLine(x \ 2, 0, Me.Width - x, 0)
            gp.AddArc(New Rectangle(Me.Width - x, 0, x, x), -90, 90)

            gp.AddLine(Me.Width, x \ 2, Me.Width, Me.Height)
            gp.AddLine(Me.Width, Me.Height, 0, Me.Height)
            gp.CloseFigure()
            ' The region is built once from the size at Load, so the shape does not follow later
            ' changes to Width or Height.
            Me.Region = New Region(gp)
            gp.Dispose()
        Catch ex As Exception
            'THIS IS ONLY INJECTING GRACE INTO THE APP FORM (HAS NOTHING TO DO WITH DATA CONSISTENCY)
            Exit Sub
        End Try
    End Sub



    ''' <summary>
    ''' oFileSearchOptions must be assigned before this call; otherwise the first Synch call fails,
    ''' the error is swallowed and no hash is stored. The hash is taken after the Synch calls, so it
    ''' already includes any value that TextChanged writes back while txCustomSize is filled.
    ''' </summary>
    Friend Sub InitializeForm()
        Try

            SynchExtensions()
            SynchFileSizeLimit()
            SynchIncludeSubs()
            sOriginalHash = oFileSearchOptions.CompareHash()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

#Region "capcel save and close buttons"

    Private Sub picClose_Click(sender As System.Object, e As System.EventArgs) Handles picClose.Click
        ' Setting DialogResult closes a modally shown form. sResultHash is left unchanged on this
        ' path.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As System.EventArgs) Handles picClose.MouseEnter
        picClose.Image = My.Resources.ExitSquare50_MOver
    End Sub
    Private Sub picClose_MouseLeave(sender As Object, e As System.EventArgs) Handles picClose.MouseLeave
        picClose.Image = My.Resources.ExitSquare50
    End Sub
    Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        picClose.Image = My.Resources.ExitSquare50_MClick
    End Sub


#End Region


#Region "size criteria"
    Private Sub txCustomSize_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txCustomSize.KeyPress
        Try
            ' Digits and control keys such as Backspace get through; any other key is dropped.
            ' Setting the message text also makes sbarExMsg visible through its TextChanged
            ' handler.
            If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
                Me.sbarExMsg.Text = "This Field Accepts Numbers Only"
                e.Handled = True
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub txCustomSize_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txCustomSize.MouseClick

    End Sub
    ''' <summary>
    ''' Parses the box, stores the value as MinimumSize when the box is editable, and rewrites the
    ''' text with thousands separators. For example, typing 20480 stores 20480 and shows 20,480.
    ''' Rewriting Text raises this handler again with the formatted string.
    ''' </summary>
    Private Sub txCustomSize_TextChanged(sender As Object, e As System.EventArgs) Handles txCustomSize.TextChanged
        Try
            If txCustomSize.Text.Trim.Length > 0 Then
                If IsNumeric(txCustomSize.Text) Then
                    ' The box is ReadOnly while a preset is selected, so the fixed text that
                    ' SynchFileSizeLimit writes for a preset does not overwrite MinimumSize.
                    If Not txCustomSize.ReadOnly Then Me.oFileSearchOptions.MinimumSize = CInt(txCustomSize.Text)
                    txCustomSize.Text = CInt(txCustomSize.Text).ToString("#,##0")
                    ' Replacing Text resets the caret, so it is moved back to the end to let the
                    ' user keep typing.
                    txCustomSize.SelectionStart = txCustomSize.Text.Length
                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
#End Region


#Region "add/remove extensions"


    Private Sub txNewExt_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txNewExt.KeyDown
        ' Enter runs the same add-or-remove toggle as the plus/minus button. SuppressKeyPress
        ' keeps the key from reaching the textbox.
        If e.KeyCode = Keys.Enter Then
            Me.ProcessNewExt()
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' Sets up the toggle button: a minus image if the normalized extension is already in the list,
    ''' a plus image if it is not, and disabled when the box or the normalized result is empty. Any
    ''' error also leaves the button disabled.
    ''' </summary>
    Private Sub txNewExt_TextChanged(sender As Object, e As System.EventArgs) Handles txNewExt.TextChanged
        Try

            If txNewExt.Text.Length > 0 Then
                Dim sExt As String = My.Forms.photoManager.NormalizeExt(txNewExt.Text)

                If sExt.Length > 0 Then
                    If Me.oFileSearchOptions.Extensions.Contains(sExt) Then

                        picPlusMinus.Image = My.Resources.btnMinus24
                        picPlusMinus.Enabled = True
                    Else
                        picPlusMinus.Image = My.Resources.btnPlus24
                        picPlusMinus.Enabled = True
                    End If
                Else
                    picPlusMinus.Image = My.Resources.btnPlus24_Disabled
                    picPlusMinus.Enabled = False
                End If

            Else
                picPlusMinus.Image = My.Resources.btnPlus24_Disabled
                picPlusMinus.Enabled = False
            End If

        Catch ex As Exception
            picPlusMinus.Image = My.Resources.btnPlus24_Disabled
            picPlusMinus.Enabled = False
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the list from Extensions each time. The ListBox sorts its items for display, and
    ''' the collection's own order is left alone.
    ''' </summary>
    Private Sub SynchExtensions()
        Try
            Dim sExt As String
            lstExts.Items.Clear()
            For Each sExt In Me.oFileSearchOptions.Extensions
                lstExts.Items.Add(sExt)
            Next
            lstExts.Sorted = True

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Owner-draw handler. An item is highlighted when its text equals the text of the first
    ''' selected item, so matching is by string, not by index. Errors, including a draw call with no
    ''' valid index, are swallowed and the item is left unpainted.
    ''' </summary>
    Private Sub lstExts_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles lstExts.DrawItem
        Try
            Dim rct As Rectangle = e.Bounds

            If Me.lstExts.SelectedItems.Count > 0 Then
                If Me.lstExts.SelectedItems(0).ToString = Me.lstExts.Items(e.Index).ToString Then

                    ' The highlight gradient runs vertically from the lighter to the darker teal
                    ' across the item's bounds, with bold light text on top.
                    Dim clrStart As Color = Color.FromArgb(255, 153, 175, 176)
                    Dim clrEnd As Color = Color.FromArgb(255, 104, 135, 146)
                    Dim rct2 As New Rectangle(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height)

                    Using bk As System.Drawing.Brush = New Drawing2D.LinearGradientBrush(rct2, clrStart, clrEnd, Drawing2D.LinearGradientMode.Vertical)
                        e.Graphics.FillRectangle(bk, e.Bounds)
                    End Using
                    Using fnt As New Font("Segoe UI Semibold", 8.25, FontStyle.Bold)
                        e.Graphics.DrawString(lstExts.Items(e.Index), fnt, System.Drawing.Brushes.PaleTurquoise, rct.Left + 2, rct.Top)
                    End Using

                Else
                    ' The brushes in System.Drawing.Brushes are shared, so they are not wrapped in
                    ' Using. Only the fonts and the gradient brush created here are disposed.
                    Dim bk As System.Drawing.Brush = System.Drawing.Brushes.White
                    e.Graphics.FillRectangle(bk, e.Bounds)

                    Using fnt As New Font("Segoe UI", 8.25, FontStyle.Regular)
                        e.Graphics.DrawString(lstExts.Items(e.Index), fnt, System.Drawing.Brushes.DarkSlateGray, rct.Left, rct.Top)
                    End Using

                End If
            Else
                Dim bk As System.Drawing.Brush = System.Drawing.Brushes.White
                e.Graphics.FillRectangle(bk, e.Bounds)

                Using fnt As New Font("Segoe UI", 8.25, FontStyle.Regular)
                    e.Graphics.DrawString(lstExts.Items(e.Index), fnt, System.Drawing.Brushes.DarkSlateGray, rct.Left, rct.Top)
                End Using

            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub lstExts_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles lstExts.SelectedIndexChanged
        Try
            ' Picking one extension copies it into txNewExt. That box's TextChanged then shows the
            ' minus image, so clicking the button or pressing Enter removes it. Invalidate
            ' repaints so the highlight moves to the new selection.
            If Me.lstExts.SelectedItems.Count = 1 Then
                Me.txNewExt.Text = Me.lstExts.SelectedItems(0)
                Me.lstExts.Invalidate()
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub picPlusMinus_Click(sender As System.Object, e As System.EventArgs) Handles picPlusMinus.Click
        Me.ProcessNewExt()
    End Sub
    ''' <summary>
    ''' Toggles the extension: it is removed if already present, otherwise it is passed to
    ''' AddExtension. The list is then rebuilt and the box cleared, and clearing the box disables
    ''' the button through TextChanged.
    ''' </summary>
    Private Sub ProcessNewExt()
        Try
            If Me.txNewExt.Text.Length > 0 Then
                Dim sExt As String = My.Forms.photoManager.NormalizeExt(txNewExt.Text)
                If sExt.Length > 0 AndAlso Me.oFileSearchOptions.Extensions.Contains(sExt) Then
                    Me.oFileSearchOptions.Extensions.Remove(sExt)
                    Me.SynchExtensions()
                    Me.txNewExt.Text = ""


                Else
                    Me.oFileSearchOptions.AddExtension(sExt)
                    Me.SynchExtensions()
                    Me.txNewExt.Text = ""


                End If
            End If
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Maps MinimumSize to exactly one checked size option. The presets are 5120 = 5×1024, 15360 =
    ''' 15×1024 and 40960 = 40×1024; each fills the box with fixed text and makes it read-only. Any
    ''' other value selects the custom option.
    ''' </summary>
    Private Sub SynchFileSizeLimit()
        Try
            Dim iSizeLimit As Integer = Me.oFileSearchOptions.MinimumSize
            Select Case iSizeLimit
                Case 5120
                    Me.picSizeTiny.Image = My.Resources.optButtonChecked

                    txCustomSize.Text = "5,120"
                    txCustomSize.ReadOnly = True
                    Me.picSizeSmall.Image = My.Resources.optButtonUnchecked
                    Me.picSizeMid.Image = My.Resources.optButtonUnchecked
                    Me.picSizeCustom.Image = My.Resources.optButtonUnchecked
                Case 15360 '15k
                    Me.picSizeTiny.Image = My.Resources.optButtonUnchecked
                    Me.picSizeSmall.Image = My.Resources.optButtonChecked
                    txCustomSize.Text = "15,360"
                    txCustomSize.ReadOnly = True
                    Me.picSizeMid.Image = My.Resources.optButtonUnchecked
                    Me.picSizeCustom.Image = My.Resources.optButtonUnchecked
                Case 40960 ' 40k
                    Me.picSizeTiny.Image = My.Resources.optButtonUnchecked
                    Me.picSizeSmall.Image = My.Resources.optButtonUnchecked
                    Me.picSizeMid.Image = My.Resources.optButtonChecked
                    txCustomSize.Text = "40,960"
                    txCustomSize.ReadOnly = True
                    Me.picSizeCustom.Image = My.Resources.optButtonUnchecked
                Case Else
                    Me.picSizeTiny.Image = My.Resources.optButtonUnchecked
                    Me.picSizeSmall.Image = My.Resources.optButtonUnchecked
                    Me.picSizeMid.Image = My.Resources.optButtonUnchecked
                    Me.picSizeCustom.Image = My.Resources.optButtonChecked
                    ' Text is set before ReadOnly is cleared. When switching from a preset, the
                    ' TextChanged raised here still sees a read-only box and does not write back
                    ' to MinimumSize.
                    txCustomSize.Text = Me.oFileSearchOptions.MinimumSize.ToString("#,##0")
                    txCustomSize.ReadOnly = False
            End Select

        Catch ex As Exception
            Exit Sub

        End Try
    End Sub

    Private Sub SynchIncludeSubs()
        Try
            If Me.oFileSearchOptions.IncludeSubFolders Then
                Me.picIncludeSubs.Image = My.Resources.chkBox18Check
            Else
                Me.picIncludeSubs.Image = My.Resources.chkBox18UnCheck()
            End If

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Each size label and its image run the same steps: set the preset value, then redraw all four
    ''' options through SynchFileSizeLimit.
    ''' </summary>
    Private Sub lbSizeTiny_Click(sender As Object, e As System.EventArgs) Handles lbSizeTiny.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 5120
            SynchFileSizeLimit()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub picSizeTiny_Click(sender As Object, e As System.EventArgs) Handles picSizeTiny.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 5120
            SynchFileSizeLimit()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub lbSizeSmall_Click(sender As Object, e As System.EventArgs) Handles lbSizeSmall.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 15360
            SynchFileSizeLimit()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub picSizeSmall_Click(sender As Object, e As System.EventArgs) Handles picSizeSmall.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 15360
            SynchFileSizeLimit()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub lbSizeMid_Click(sender As Object, e As System.EventArgs) Handles lbSizeMid.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 40960
            SynchFileSizeLimit()

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub picSizeMid_Click(sender As Object, e As System.EventArgs) Handles picSizeMid.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 40960
            SynchFileSizeLimit()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Choosing custom sets MinimumSize to 0, which no preset matches. This leads to Case Else,
    ''' which shows 0 and makes the box editable for the user's own value.
    ''' </summary>
    Private Sub lbSizeCustom_Click(sender As Object, e As System.EventArgs) Handles picSizeCustom.Click, lbSizeCustom.Click
        Try
            Me.oFileSearchOptions.MinimumSize = 0
            SynchFileSizeLimit()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub sbarExMsg_Click(sender As System.Object, e As System.EventArgs) Handles sbarExMsg.Click
        Try
            ' Clicking the status message clears it, and its TextChanged then hides it.
            sbarExMsg.Text = ""
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub sbarExMsg_TextChanged(sender As Object, e As System.EventArgs) Handles sbarExMsg.TextChanged
        Try
            ' Visibility always follows the text: the bar is shown while it has text and hidden
            ' when empty.
            sbarExMsg.Visible = sbarExMsg.Text.Length > 0
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

#End Region

    Private Sub lbIncludeSubs_Click(sender As Object, e As System.EventArgs) Handles lbIncludeSubs.Click
        Try
            ' The label and the checkbox image both flip the same flag and redraw the checkbox
            ' image from the object.
            Me.oFileSearchOptions.IncludeSubFolders = Not Me.oFileSearchOptions.IncludeSubFolders
            SynchIncludeSubs()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub picIncludeSubs_Click(sender As System.Object, e As System.EventArgs) Handles picIncludeSubs.Click
        Try
            Me.oFileSearchOptions.IncludeSubFolders = Not Me.oFileSearchOptions.IncludeSubFolders
            SynchIncludeSubs()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shows the hover image, then closes with Cancel. sResultHash is not updated on this path.
    ''' </summary>
    Private Sub picCancel_Click(sender As System.Object, e As System.EventArgs) Handles picCancel.Click
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnCancel_XRed30_MOver
            Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the hash after the user's edits, then closes with OK. The caller can compare
    ''' sOriginalHash with sResultHash to tell whether the options changed.
    ''' </summary>
    Private Sub picSave_Click(sender As System.Object, e As System.EventArgs) Handles picSave.Click
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnOK_CheckGreen30_MOver
            Me.sResultHash = Me.oFileSearchOptions.CompareHash
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Image swaps for the Save button's pressed, hover and normal states. They change appearance
    ''' only and touch no option data.
    ''' </summary>
    Private Sub picSave_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseEnter(sender As Object, e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseLeave(sender As Object, e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Image swaps for the Cancel button's pressed, hover and normal states, matching the Save
    ''' button's handlers above.
    ''' </summary>
    Private Sub picCancel_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseEnter(sender As Object, e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picCancel_MouseLeave(sender As Object, e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim oPictureBox As PictureBox = CType(sender, PictureBox)
            oPictureBox.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception
        End Try
    End Sub

End Class
