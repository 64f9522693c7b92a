' Runs a borderless settings form that the user moves by dragging a label, with rounded top
' corners, two tabs that swap between two panels, and a choice of drive media type. The three drag
' handlers share bDrag and the two start points: MouseDown records them, MouseMove reads them,
' MouseUp ends the drag. iProcOptionsTAB holds the current tab, and each tab handler compares
' against it before switching. Load shapes the window and arranges the panels before calling the
' three sync routines, and the media-type handler writes to oDefaults and then calls
' SynchFormToDefaults again.
Partial Public Class fDefaults
    Inherits System.Windows.Forms.Form

    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click
        Try
            picClose.Image = My.Resources.ExitSquare50
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                bDrag = True
                ' Screen coordinates are stored because the label moves with the form, so its
                ' client coordinates would shift during the drag.
                pntMStart = lbDragBar.PointToScreen(New Point(e.X, e.Y))
                pntFStart = Me.Location
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        Try
            If Me.bDrag = True Then

                Dim pScreen As Point
                ' The form keeps its start position plus the cursor's screen offset, e.g. start
                ' cursor (100,100), form (50,50), cursor now (130,90) gives form (80,40).
                pScreen = Me.lbDragBar.PointToScreen(New Point(e.X, e.Y))

                Dim iDiffX As Integer
                iDiffX = pScreen.X - pntMStart.X
                Me.Left = pntFStart.X + iDiffX

                Dim iDiffY As Integer
                iDiffY = pScreen.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iDiffY
            Else

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            Me.bDrag = False
        Catch ex As Exception
            Me.bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

    Private Sub fDefaults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Const FRAME_BORDER_RADIUS As Integer = 40

        Try

            Dim oPath As New System.Drawing.Drawing2D.GraphicsPath
            With oPath
                .StartFigure()
                ' Arcs on 40-pixel squares give both top corners a 20-pixel radius, while the
                ' bottom edge is straight lines with square corners.
                .AddArc(New Rectangle(0, 0, FRAME_BORDER_RADIUS, FRAME_BORDER_RADIUS), 180, 90)
                .AddLine(FRAME_BORDER_RADIUS \ 2, 0, Me.Width - FRAME_BORDER_RADIUS, 0)
                .AddArc(New Rectangle(Me.Width - FRAME_BORDER_RADIUS, 0, FRAME_BORDER_RADIUS, FRAME_BORDER_RADIUS), -90, 90)
                .AddLine(Me.Width, FRAME_BORDER_RADIUS \ 2, Me.Width, Me.Height)
                .AddLine(Me.Width, Me.Height, 0, Me.Height)
                .CloseFigure()
            End With

            Dim oRegion As New Region(oPath)
            Me.Region = oRegion
            oPath.Dispose()

            ' Both panels are hidden and placed at Left 10 before only panel 01 is shown, so the
            ' form opens on the first tab's panel.
            Me.panDefaults02.Visible = False

            Me.panDefaults01.Visible = False
            Me.panDefaults02.Left = 10
            Me.panDefaults01.Left = 10
            Me.panDefaults01.Visible = True

            SetAddIntervals()
            SynchFormToDefaults()
            SynchWMLocation()

        Catch ex As Exception
        End Try
    End Sub


#Region "TAB Control code"


    Private Sub lbStab01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab01.Click
        Try
            ' A click on the tab already selected exits, and any value other than TAB01 or TAB02
            ' falls to Case Else and changes nothing.
            Select Case iProcOptionsTAB
                Case TAB01
                    Exit Sub
                Case TAB02
                    panSTabProcOpt01.BackgroundImage = My.Resources.dStub01
                    lbStab01.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB01

                    panDefaults02.Visible = False
                    panSTabProcOpt02.BackgroundImage = My.Resources.dstubNoSelect
                    lbStab02.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    ' DoEvents lets the hidden panel and the restyled tabs repaint before the
                    ' first panel is shown.
                    Application.DoEvents()

                    Me.panDefaults01.Visible = True

                Case Else

            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbStab02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbStab02.Click

        Try
            ' Mirrors lbStab01_Click: it acts only when tab 01 is current, restyling both tabs and
            ' swapping panel 01 for panel 02.
            Select Case iProcOptionsTAB
                Case TAB02
                    Exit Sub
                Case TAB01
                    panSTabProcOpt02.BackgroundImage = My.Resources.dStub02
                    lbStab02.ForeColor = Color.FromArgb(255, 142, 199, 208)
                    iProcOptionsTAB = TAB02
                    panDefaults01.Visible = False
                    panSTabProcOpt01.BackgroundImage = My.Resources.dstubNoSelect
                    lbStab01.ForeColor = Color.FromArgb(255, 18, 35, 46)

                    Application.DoEvents()
                    panDefaults02.Visible = True

                Case Else

            End Select

        Catch ex As Exception
        End Try

    End Sub

#End Region


    ''' <summary>
    ''' The picture and its label share this handler, and the form is resynced only when the media
    ''' type actually changes to hard drive.
    ''' </summary>
    Private Sub picHDrive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picHDrive.Click, lbHDrive.Click
        Try
            If oDefaults.FileSearchOptions.MediaType <> cFileSelectOptions.MEDIATYPE.HARDDRIVE Then
                oDefaults.FileSearchOptions.MediaType = cFileSelectOptions.MEDIATYPE.HARDDRIVE
                SynchFormToDefaults()
            End If
        Catch ex As Exception
        End Try

    End Sub

End Class
