' Gives nine picture boxes (picTL through picBR) mouse-over images that depend on the stored
' watermark location value, using one MouseEnter handler that all nine share. On each event the
' sender is cast to PictureBox, matched by Name in an outer Select, and then a nested Select on
' oDefaults.WatermarkOptions.WatermarkLocation decides which box to leave alone. The stored value
' picks that one untouched box (1 picTL, 2 picTC, 3 picTR, 4 picML, 5 picMC, 6 picMR, 7 picBL, 8
' picBC, any other value picBR). The hovered box gets its own _Over resource unless it is the
' untouched box, and the other boxes have their Image set to Nothing. The handler reads the stored
' value but never writes it, so each hover follows whatever value it holds at that moment.
#Region "Imports"
Imports System.Drawing.Drawing2D
Imports System.Xml.XPath
Imports Microsoft.Win32
Imports photoLib
Imports System.Security.AccessControl

#End Region ' Imports

Partial Public Class fDefaults
    Inherits Form

#Region "Watermark Change"

    ''' <summary>
    ''' Despite its name, this one handler serves the MouseEnter event of all nine boxes listed in
    ''' the Handles clause, so adding a box to the set means adding it both here and as a new outer
    ''' Case. The result depends on only two inputs, the sender's Name and the stored location
    ''' number, and the method returns nothing. It works purely by setting Image properties, and
    ''' each case only assigns properties on separate controls. For that reason the order of the
    ''' assignments inside a case has no effect on the final picture.
    ''' </summary>
    Private Sub picBC_MouseEnter(sender As Object, e As EventArgs) Handles _
        picTL.MouseEnter, picTC.MouseEnter, picTR.MouseEnter, _
        picML.MouseEnter, picMC.MouseEnter, picMR.MouseEnter, _
        picBL.MouseEnter, picBC.MouseEnter, picBR.MouseEnter
        ' Holds the sender once it has been cast to PictureBox. It is used only for its Name,
        ' which chooses the outer case.
        Dim oRadioButton As PictureBox
        ' The empty Catch below swallows any exception, including a failed cast. When that happens
        ' the handler simply stops, and any Image assignments already made in the current case
        ' stay in place.
        Try
            ' DirectCast does no conversion and throws InvalidCastException when the sender is not
            ' a PictureBox. That exception lands in the empty Catch, so a non-PictureBox sender
            ' leaves every box as it was.
            oRadioButton = DirectCast(sender, PictureBox)

            ' The match is by Name string rather than by object reference, and the first case
            ' whose control Name equals the sender's Name wins. This relies on the nine controls
            ' having distinct Name values. If two of them shared a Name, the later one would be
            ' handled as the earlier.
            Select Case oRadioButton.Name
                Case picTL.Name
                    ' The stored location is re-read on every hover. Values 1 to 8 each name the
                    ' box to leave untouched, and anything else, such as 0, 9 or a negative
                    ' number, drops to Case Else, which leaves picBR untouched.
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        ' The stored value 1 selects picTL, the same box being hovered. So picTL
                        ' is neither given an _Over image nor cleared and keeps whatever image it
                        ' already shows. The other eight boxes are cleared.
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' With a stored value of 2, picTC is the untouched box. Hovering picTL
                        ' gives it picWM_TL_Over, and the remaining seven boxes, picTR through
                        ' picBR, are cleared.
                        Case 2
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Worked case: the stored value is 3 and the mouse enters picTL. picTL
                        ' gets its _Over image, picTR is skipped because it is the stored box, and
                        ' picTC, picML, picMC, picMR, picBL, picBC and picBR are set to Nothing.
                        Case 3
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' With a stored value of 6, picMR is the one assignment left out. If the
                        ' stored value had changed from 2 to 6 since the last hover, picTC
                        ' (cleared here) loses whatever image it kept under value 2, while picMR
                        ' keeps its own.
                        Case 6
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            ' Exit Select leaves only the innermost Select, here the one on
                            ' WatermarkLocation. Control then reaches the Exit Select of the outer
                            ' Name case and leaves the handler without touching any other case.
                            ' Visual Basic cases never fall through, so ending here or at End
                            ' Select reaches the same point.
                            Exit Select
                        ' Any stored value outside 1 to 8 lands here, and picBR becomes the
                        ' untouched box. Example: with a value of 9, hovering picTL gives picTL
                        ' its _Over image and clears the seven boxes picTC to picBC.
                        Case Else
                            picTL.Image = My.Resources.picWM_TL_Over
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    ' This leaves the outer Select on the sender's Name once the inner Select has
                    ' run. A hover therefore changes images for exactly one Name case.
                    Exit Select
                ' Hovering picTC follows the same pattern, with picWM_TC_Over as the image. picTC
                ' gets it unless the stored value is 2, and the box named by the stored value is
                ' left out of the assignments.
                Case picTC.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        ' The stored value 1 keeps picTL untouched. picTC gets its _Over image and
                        ' the six boxes from picTR to picBR, except the hovered one, are cleared,
                        ' for seven clears in all.
                        Case 1
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' The stored value 2 names picTC, the hovered box itself. No _Over image
                        ' is applied, picTC keeps its current image, and all eight other boxes are
                        ' cleared.
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        ' An out-of-range stored value, for example 0, leaves picBR alone. The
                        ' other seven boxes are cleared, while picTC receives picWM_TC_Over.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = My.Resources.picWM_TC_Over
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picTR uses picWM_TR_Over. Its own stored value is 3, in which case
                ' picTR is left exactly as it was.
                Case picTR.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        ' With stored value 1, picTL is omitted from this list, so an image it
                        ' showed before the hover stays. picTR takes the _Over image and the other
                        ' seven are cleared.
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 3 and hovered picTR coincide, so every box except picTR is
                        ' set to Nothing and picTR keeps its existing image.
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Worked case: stored value 8 and the mouse enters picTR. picTR gets
                        ' picWM_TR_Over and picBC is skipped. picTL, picTC, picML, picMC, picMR,
                        ' picBL and picBR are cleared.
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = My.Resources.picWM_TR_Over
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picML uses picWM_ML_Over. The stored value that matches picML is 4.
                Case picML.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 4 is picML's own position, so picML is skipped and the
                        ' other eight boxes lose their images.
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' With stored value 5, picMC keeps its image, picML gets picWM_ML_Over,
                        ' and the other seven boxes are cleared.
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        ' For a stored value outside 1 to 8, picBR is left as it was. Only picML
                        ' shows an _Over image, and the seven boxes from picTL to picBC, picML
                        ' excepted, are cleared.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = My.Resources.picWM_ML_Over
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picMC uses picWM_MC_Over. Its matching stored value is 5, the middle of
                ' the 1 to 8 range, with 4 on one side and 6 on the other.
                Case picMC.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 4 spares picML. picMC gets its _Over image and the seven
                        ' remaining boxes are set to Nothing.
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 5 names picMC itself, so no _Over image is set. picMC keeps
                        ' whatever it showed, and picTL, picTC, picTR, picML, picMR, picBL, picBC
                        ' and picBR are cleared.
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = My.Resources.picWM_MC_Over
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picMR uses picWM_MR_Over. The stored value that matches picMR is 6.
                Case picMR.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Worked case: stored value 3 and the mouse enters picMR. picTR is the box
                        ' left unassigned, picMR shows picWM_MR_Over, and picTL, picTC, picML,
                        ' picMC, picBL, picBC and picBR are cleared.
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 6 is picMR's own position. The eight other boxes are
                        ' cleared, and picMR is not assigned, so it keeps its existing image.
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = My.Resources.picWM_MR_Over
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picBL uses picWM_BL_Over. Its matching stored value is 7.
                Case picBL.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 6 keeps picMR untouched while picBL gets its _Over image.
                        ' The seven other boxes are cleared.
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        ' Stored value 7 matches picBL, the hovered box. Nothing is drawn on it,
                        ' and the remaining eight boxes are set to Nothing.
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = Nothing
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBR.Image = Nothing
                            Exit Select
                        ' An out-of-range stored value makes picBR the untouched box. picBL gets
                        ' picWM_BL_Over and the seven boxes from picTL to picBC, other than picBL,
                        ' are cleared.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = My.Resources.picWM_BL_Over
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    Exit Select
                ' Hovering picBC uses picWM_BC_Over. The matching stored value is 8, the last
                ' value handled explicitly before Case Else.
                Case picBC.Name
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        ' Stored value 7 keeps picBL unassigned, picBC shows its _Over image, and
                        ' the seven others are cleared.
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            picBR.Image = Nothing
                        ' Stored value 8 is picBC's own position. The eight other boxes are
                        ' cleared and picBC is left as it is, so it does not receive the _Over
                        ' image.
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = Nothing
                            Exit Select
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = My.Resources.picWM_BC_Over
                            Exit Select
                    End Select
                    Exit Select
                ' Among the nine handled boxes, only picBR reaches this branch. Any sender whose
                ' Name matches none of the eight cases above also arrives here and is treated
                ' exactly like picBR.
                Case Else
                    Select Case oDefaults.WatermarkOptions.WatermarkLocation
                        ' Worked case: stored value 1 and the mouse enters picBR. picTL is
                        ' skipped, picBR gets picWM_BR_Over, and picTC, picTR, picML, picMC,
                        ' picMR, picBL and picBC are cleared.
                        Case 1
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 2
                            picTL.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 3
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 4
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 5
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 6
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        Case 7
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBC.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                        ' Stored value 8 spares picBC. picBR shows its _Over image and the other
                        ' seven boxes lose theirs.
                        Case 8
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBR.Image = My.Resources.picWM_BR_Over
                            Exit Select
                        ' Both selects fall to their defaults here, with picBR hovered and the
                        ' stored value outside 1 to 8. picBR is the untouched box as well as the
                        ' hovered one, so no _Over image is shown anywhere and the other eight
                        ' boxes are cleared.
                        Case Else
                            picTL.Image = Nothing
                            picTC.Image = Nothing
                            picTR.Image = Nothing
                            picML.Image = Nothing
                            picMC.Image = Nothing
                            picMR.Image = Nothing
                            picBL.Image = Nothing
                            picBC.Image = Nothing
                            Exit Select
                    End Select
                    ' This ends the last Name case. After it the handler only passes the empty
                    ' Catch, so whatever images were set in the chosen case are the final state
                    ' until the next MouseEnter on one of the nine boxes.
                    Exit Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

#End Region ' Watermark Change

End Class
