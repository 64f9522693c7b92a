''' <summary>
''' The program's way into the registration dialogs.
''' </summary>
Public Class License

    ''' <summary>
    ''' Shows fRegPM (iVariant 0) or fRegisterSimple (any other variant) for the licence stored under
    ''' sRegPath. sngReserved is not read.
    ''' </summary>
    Public Function Register(ByVal sAppPath As String, ByVal sRegPath As String, ByVal sAppName As String, ByVal sAppCode As String, _
                             ByVal bAllowTrial As Boolean, ByVal sngReserved As Single, ByVal iVariant As Integer) As DialogResult
        Try
            Dim oLic As New clsVelbeVel(sRegPath, sAppPath, sAppName, sAppCode)
            Dim dlgResult As DialogResult = DialogResult.Abort
            Dim fReg As Form
            If iVariant = 0 Then
                Dim fPM As New fRegPM With {.sAppPath = sAppPath, .sAppName = sAppName, .sUIAppCode = sAppCode.ToUpper, .bAllowTrial = bAllowTrial, .iVariant = iVariant}
                fPM.Initialize(oLic)
                fReg = fPM
            Else
                Dim fRS As New fRegisterSimple With {.sAppPath = sAppPath, .sAppName = sAppName, .sUIAppCode = sAppCode.ToUpper, .bAllowTrial = bAllowTrial, .iVariant = iVariant}
                fRS.Initialize(oLic)
                fReg = fRS
            End If
            ' Initialize sets Abort when the licence can't be shown.
            If fReg.DialogResult <> DialogResult.Abort Then dlgResult = fReg.ShowDialog()
            fReg.Dispose()
            Return dlgResult
        Catch ex As Exception
            Throw New ApplicationException(ex.Message & " (881)")
        End Try
    End Function

End Class
