' Mouse-enter handling for a three-by-three grid of picture boxes used to choose where a watermark
' goes. Whenever the pointer enters one of the nine boxes, the handler gives that box its own
' hover image and clears the image from the other boxes. The one exception is the box matching the
' watermark location currently stored in ProcessingOptions.WatermarkOptions.WatermarkLocation,
' which is never assigned, so whatever it already shows stays. That setting is read on every
' entry, so the outcome depends on its value at that moment. If the entered box is itself the
' stored location, no hover image appears and only the other eight boxes are cleared.
#Region " Imports "


Imports pelroriaFileMgmt
Imports pelroriaGraphicsMgmt
Imports pelroriaPhotoMgmt
Imports pelroriaStringRes
Imports pelroriaThemeMgmt
Imports pelroriaWaterMarkMgmt

#End Region ' Imports

Partial Public Class photoManager
	Inherits Form

#Region " Event Handlers "

#Region " Main Screen Events "

#Region " Watermarking "

#Region " Mouse Enter Event "

	''' <summary>
	''' One handler serves all nine boxes. The outer Select picks which box was entered and the
	''' inner Select picks which box is the stored location. Every one of the 81 branches assigns
	''' exactly eight boxes and skips the stored-location box. When the entered box differs from the
	''' stored one, it receives its matching _Over resource and the remaining seven are set to
	''' Nothing. The branches are written out one by one rather than computed, so any change to this
	''' rule has to be repeated in each of them.
	''' </summary>
	Private Sub picBC_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) _
	Handles _
	picBC.MouseEnter,
	picBL.MouseEnter,
	picBR.MouseEnter,
	picML.MouseEnter,
	picMC.MouseEnter,
	picMR.MouseEnter,
	picTC.MouseEnter,
	picTL.MouseEnter,
	picTR.MouseEnter

		Try
			' For events raised through the Handles clause, the sender is one of the nine boxes
			' listed there, so this cast succeeds. From here on the box is identified by its Name
			' string, not by reference.
			Dim pbSender As PictureBox = CType(sender, PictureBox)

			' Matching is on Name values, so the nine boxes need distinct names. If two names were
			' equal, entering either box would run the first Case with that name. picBR has no
			' Case of its own and is handled by the Case Else at the bottom.
			Select Case pbSender.Name

				' Top-left entered. For example, with the location set to TopCenter, picTL gets
				' picWM_TL_Over, the seven boxes other than picTL and picTC are cleared, and picTC
				' keeps whatever image it had.
				Case picTL.Name
					' The stored location is read again on every mouse entry, so changing it
					' between two hovers changes which box is spared.
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						' The entered box is the stored location, so picTL is left as it is. No
						' hover image is shown anywhere, and the other eight boxes are set to
						' Nothing.
						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							' Each line in a branch touches a different box, so the order of these
							' assignments does not affect the result.
							picTL.Image = My.Resources.picWM_TL_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' Any location value not matched by the eight cases above ends up here.
						' The bottom-right box is then the one left unassigned, and picTL still
						' gets its hover image.
						Case Else
							picTL.Image = My.Resources.picWM_TL_Over
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Top-centre entered. For example, with the location set to MiddleRight, picTC
				' gets picWM_TC_Over, picMR is left untouched, and the other seven boxes (picTL,
				' picTR, picML, picMC, picBL, picBC, picBR) are cleared.
				Case picTC.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The stored location is top-centre, so picTC itself is skipped. Entering
						' the already-chosen box shows no hover image and only clears the other
						' eight.
						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' An unmatched location spares picBR here. picTC still gets its hover
						' image, and the remaining seven boxes are cleared.
						Case Else
							picTL.Image = Nothing
							picTC.Image = My.Resources.picWM_TC_Over
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Top-right entered. For example, with the location set to BottomLeft, picTR gets
				' picWM_TR_Over, picBL keeps its image, and picTL, picTC, picML, picMC, picMR,
				' picBC and picBR are set to Nothing.
				Case picTR.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The stored location is top-right, which is also the entered box, so
						' picTR is never assigned and the other eight are cleared.
						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' Falls through when the location matches none of the named cases. picBR
						' is the box left alone, and picTR shows its hover image.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = My.Resources.picWM_TR_Over
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Middle-left entered. For example, with the location set to TopLeft, picML gets
				' picWM_ML_Over, picTL is skipped, and the other seven boxes lose their images.
				' Compare the TopLeft branch of the top-left block, where nothing receives a hover
				' image.
				Case picML.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The entered box is the stored middle-left position, so picML is skipped
						' along with any hover image. All eight remaining boxes are cleared.
						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' Same fallback as in the other blocks: picBR is spared, picML shows its
						' hover image and the rest are cleared.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = My.Resources.picWM_ML_Over
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Centre entered. For example, with the location set to TopRight, picMC gets
				' picWM_MC_Over, picTR stays as it was, and picTL, picTC, picML, picMR, picBL,
				' picBC and picBR are cleared.
				Case picMC.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The stored location is the centre, so picMC is not assigned and entering
						' it clears only the surrounding eight boxes.
						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' An unmatched location means picBR is the untouched box, while picMC
						' still receives the centre hover image.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = My.Resources.picWM_MC_Over
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Middle-right entered. For example, with the location set to BottomCenter, picMR
				' gets picWM_MR_Over, picBC is skipped, and picTL, picTC, picTR, picML, picMC,
				' picBL and picBR are cleared.
				Case picMR.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The entered middle-right box is the stored location, so it keeps its
						' current image and no hover image is shown. Every other box is set to
						' Nothing.
						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBR.Image = Nothing

						' The location matches none of the named cases. picBR is the spared box,
						' and picMR shows its hover image.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = My.Resources.picWM_MR_Over
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

				' Bottom-left entered. For example, with the location set to MiddleCenter, picBL
				' gets picWM_BL_Over, picMC keeps its image, and the other seven boxes are
				' cleared.
				Case picBL.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing
							picBR.Image = Nothing

						' The stored location is bottom-left, the same box that was entered, so
						' picBL is untouched and only the other eight are cleared.
						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = Nothing

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBR.Image = Nothing

						' An unmatched location spares picBR. picBL shows its hover image and the
						' remaining seven lose theirs.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = My.Resources.picWM_BL_Over
							picBC.Image = Nothing

					End Select

				' Bottom-centre entered. For example, with the location set to BottomLeft, picBC
				' gets picWM_BC_Over, picBL is left as it was, and picTL, picTC, picTR, picML,
				' picMC, picMR and picBR are set to Nothing.
				Case picBC.Name
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over
							picBR.Image = Nothing

						' The entered bottom-centre box is the stored location, so no box gets a
						' hover image. picBC is skipped and the other eight are cleared.
						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = Nothing

						' Fallback location: picBR is spared and picBC shows its hover image.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = My.Resources.picWM_BC_Over

					End Select

				' Reached for picBR, the only box in the Handles clause without a Case above. A
				' sender whose name matched none of the eight names would also land here, and
				' would still put the hover image on picBR rather than on itself.
				Case Else
					' The same nine-way choice as in the other blocks. The hover image always goes
					' to picBR, and the stored-location box is the one left unassigned.
					Select Case ProcessingOptions.WatermarkOptions.WatermarkLocation

						Case WatermarkLocations.TopLeft
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							' For example, with the location set to TopLeft, picBR gets
							' picWM_BR_Over, picTL is untouched, and the seven boxes between them
							' are cleared.
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.TopCenter
							picTL.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.TopRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.MiddleLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.MiddleCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.MiddleRight
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.BottomLeft
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBC.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						Case WatermarkLocations.BottomCenter
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBR.Image = My.Resources.picWM_BR_Over

						' Both Case Else branches meet here. The bottom-right box was entered
						' while the location is either unmatched by the named cases or falls into
						' the same fallback, so picBR is skipped, no hover image appears, and only
						' the other eight boxes are set to Nothing.
						Case Else
							picTL.Image = Nothing
							picTC.Image = Nothing
							picTR.Image = Nothing
							picML.Image = Nothing
							picMC.Image = Nothing
							picMR.Image = Nothing
							picBL.Image = Nothing
							picBC.Image = Nothing

					End Select

			End Select

		Catch ex As Exception

		End Try


	End Sub

#End Region ' Mouse Enter Event

#End Region ' Watermarking

#End Region ' Main Screen Events

#End Region ' Event Handlers

End Class
