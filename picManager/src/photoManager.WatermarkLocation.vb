' Manages the title and description EXIF options and the watermark position picker. Click handlers
' on labels and picture boxes flip or set fields in the shared ProcessingOptions object, then call
' SynchProcOptions to bring the form in line. The description box writes its text through on every
' change. Watermark position is a code for a 3x3 grid read row by row: 1 to 8 run from top-left to
' bottom-centre, and 0 means bottom-right. SynchWMLocation redraws the grid from that code, and
' each handler swallows exceptions so a failure leaves the photo fields untouched.
Imports EXIF_Helper
Partial Public Class photoManager
    Inherits System.Windows.Forms.Form

#Region "Class level Variables"
#End Region

#Region "Title, Description Tab Events"
#Region "Title, Description Tab Events - EXIF Data"
    ''' <summary>
    ''' Both the picture and the label are wired here, so clicking either one flips the overwrite
    ''' flag.
    ''' </summary>
    Private Sub lbTitleOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTitleOverwrite.Click, lbTitleOverwrite.Click
        Try
            'toggle the current state
            ProcessingOptions.EXIFOptions.OverwriteCurrentTitle = Not ProcessingOptions.EXIFOptions.OverwriteCurrentTitle
            ' Called only after the flag changes, so the form is refreshed from the new value.
            SynchProcOptions()

        Catch ex As Exception
            'do not reset or it will clear the photo fields
        End Try
    End Sub

    ''' <summary>
    ''' Like the title handler, either control toggles the flag once per click.
    ''' </summary>
    Private Sub lbDescriptionOverwrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDescriptionOverwrite.Click, lbDescriptionOverwrite.Click
        Try
            'toggle the current state
            ProcessingOptions.EXIFOptions.OverwriteCurrentDescription = Not ProcessingOptions.EXIFOptions.OverwriteCurrentDescription
            SynchProcOptions()

        Catch ex As Exception
            'do not reset or it will clear the photo fields
        End Try
    End Sub

    Private Sub txDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txDescription.TextChanged
        Try
            ' The option is overwritten on each keystroke, so it holds the box's full current
            ' text, and an empty box stores an empty string.
            ProcessingOptions.EXIFOptions.PhotoDescription = txDescription.Text
        Catch ex As Exception
            'do not reset or it will clear the photo fields
        End Try
    End Sub

    Private Sub SynchWMLocation()
        ' All nine boxes are cleared first so that only the box for the current code shows a
        ' selected image afterwards.
        Try
            'reset all 
            picTL.Image = Nothing
            picTC.Image = Nothing
            picTR.Image = Nothing
            picML.Image = Nothing
            picMC.Image = Nothing
            picMR.Image = Nothing
            picBL.Image = Nothing
            picBC.Image = Nothing
            picBR.Image = Nothing


            ' Codes follow the grid row by row; for example, 5 is middle-centre and 7 is
            ' bottom-left.
            Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation
                Case 1
                    'TL
                    picTL.Image = My.Resources.picWM_TL_Select
                Case 2
                    'TC
                    picTC.Image = My.Resources.picWM_TC_Select
                Case 3
                    'TR
                    picTR.Image = My.Resources.picWM_TR_Select
                Case 4
                    'ML
                    picML.Image = My.Resources.picWM_ML_Select
                Case 5
                    'MC
                    picMC.Image = My.Resources.picWM_MC_Select
                Case 6
                    'MR
                    picMR.Image = My.Resources.picWM_MR_Select
                Case 7
                    'BL
                    picBL.Image = My.Resources.picWM_BL_Select
                Case 8
                    'BC
                    picBC.Image = My.Resources.picWM_BC_Select
                ' Any code outside 1 to 8, such as 0, 9 or -1, lands here. It is rewritten to 0 so
                ' the stored option and the highlighted bottom-right box agree, and no
                ' SynchProcOptions call follows this write.
                Case Else
                    '**default for the 9 location layout is- bottom/right
                    'BR
                    ProcessingOptions.WatermarkOptions.WatermarkLocation = 0
                    picBR.Image = My.Resources.picWM_BR_Select
            End Select

        Catch ex As Exception
            'do not reset or it will clear the photo fields
        End Try
    End Sub


    ''' <summary>
    ''' One handler serves all nine boxes, and the sender's Name selects the code to store.
    ''' </summary>
    Private Sub picTL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTL.Click, picTC.Click, picTR.Click, picML.Click, picMC.Click, picMR.Click, picBL.Click, picBC.Click, picBR.Click
        Try
            Dim senderPic As PictureBox

            senderPic = sender
            Select Case senderPic.Name
                Case picTL.Name
                    ' The comparison skips SynchProcOptions when the clicked box is already
                    ' selected; for example, clicking top-left while the code is 1 changes
                    ' nothing.
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 1 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 1
                        SynchProcOptions()
                    End If
                Case picTC.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 2 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 2
                        SynchProcOptions()
                    End If
                Case picTR.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 3 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 3
                        SynchProcOptions()
                    End If
                Case picML.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 4 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 4
                        SynchProcOptions()
                    End If
                Case picMC.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 5 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 5
                        SynchProcOptions()
                    End If
                Case picMR.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 6 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 6
                        SynchProcOptions()
                    End If
                Case picBL.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 7 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 7
                        SynchProcOptions()
                    End If
                Case picBC.Name
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 8 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 8
                        SynchProcOptions()
                    End If
                ' picBR reaches this branch, and so does any sender whose name matches none of the
                ' eight above; both select code 0.
                Case Else
                    '**default for the 9 location layout is- bottom/right
                    If ProcessingOptions.WatermarkOptions.WatermarkLocation <> 0 Then
                        ProcessingOptions.WatermarkOptions.WatermarkLocation = 0
                        SynchProcOptions()
                    End If
            End Select
        Catch ex As Exception
            'do not reset or it will clear the photo fields
        End Try
    End Sub
#End Region
#End Region

End Class
