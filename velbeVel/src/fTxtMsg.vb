''' <summary>
''' Text window of the registration dialogs: shows a request, copies it and saves it as a text file.
''' </summary>
Public Class fTxtMsg

    ''' <summary>
    ''' Where the request details begin in txtMessage; Save and Copy take the text from here on.
    ''' </summary>
    Friend iRegStart As Integer = 0
    Friend sSaveFileName As String = ""

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim dlgSave As New SaveFileDialog
            dlgSave.FileName = sSaveFileName
            dlgSave.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
            If dlgSave.ShowDialog(Me) = DialogResult.OK Then
                IO.File.WriteAllText(dlgSave.FileName, txtMessage.Text.Substring(iRegStart))
            End If
            dlgSave.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message & " (886)", MsgBoxStyle.Critical, "SAVE ERROR")
        End Try
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Try
            If txtMessage.SelectionLength > 0 Then
                Clipboard.SetText(txtMessage.SelectedText)
            Else
                Clipboard.SetText(txtMessage.Text.Substring(iRegStart))
            End If
        Catch ex As Exception
            MsgBox(ex.Message & " (887)")
        End Try
    End Sub

    Private Sub mnuCopyRTF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyRTF.Click
        Try
            Clipboard.SetText(txtMessage.Rtf, TextDataFormat.Rtf)
        Catch ex As Exception
            MsgBox(ex.Message & " (888)")
        End Try
    End Sub

End Class
