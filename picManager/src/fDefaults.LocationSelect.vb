Partial Public Class fDefaults
    Inherits System.Windows.Forms.Form

#Region "Watermark functions"

    ''' <summary>
    ''' Selects the new watermark location by checking which picturebox was clicked, and sets the respective
    ''' actions in motion to change it
    ''' </summary>
    ''' <param name="sender">object sender</param>
    ''' <param name="e">New event EventArgs</param>
    ''' <remarks>The event handler reroutes the clicks of all nine location pictureboxes to this one, and passing
    ''' the appropriate values into the subroutine.  These values are then assigned to the WatermarkLocation property
    ''' within oDefaults.WatermarkOptions, if it's different from the one originally stored.  This prevents unnecessary property
    ''' changed calls</remarks>
    Private Sub picTL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBR.Click, picBC.Click, picBL.Click, picMR.Click, picMC.Click, picML.Click, picTR.Click, picTC.Click, picTL.Click
        Try
            ' Only the nine grid boxes are wired to this handler, so sender is always a PictureBox
            ' here.
            Dim oPic As PictureBox = DirectCast(sender, PictureBox)

            ' Matching is by Name, so every grid box needs a distinct Name, or a click falls into
            ' the first case with that name. Numbering runs row by row from top-left: TL=1, TC=2,
            ' TR=3, ML=4, MC=5, MR=6, BL=7, BC=8.
            Select Case oPic.Name
                Case picTL.Name
                    ' The value is compared first, so clicking the spot already chosen neither
                    ' sets the property nor calls SynchWMLocation. Every case repeats this guard.
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 1 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 1

                        SynchWMLocation()

                    End If
                Case picTC.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 2 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 2

                        SynchWMLocation()

                    End If
                Case picTR.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 3 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 3

                        SynchWMLocation()

                    End If
                Case picML.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 4 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 4

                        SynchWMLocation()

                    End If
                Case picMC.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 5 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 5

                        SynchWMLocation()

                    End If
                Case picMR.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 6 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 6

                        SynchWMLocation()

                    End If
                Case picBL.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 7 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 7

                        SynchWMLocation()

                    End If
                Case picBC.Name
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 8 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 8

                        SynchWMLocation()

                    End If
                ' Any box not matched above lands here, and of the boxes this handler takes that
                ' is only picBR, so bottom-right is stored as 0 rather than 9.
                Case Else
                    If Not oDefaults.WatermarkOptions.WatermarkLocation = 0 Then
                        oDefaults.WatermarkOptions.WatermarkLocation = 0

                        SynchWMLocation()

                    End If

            End Select

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class
