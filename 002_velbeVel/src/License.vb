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
            If iVariant = 0 Then
                Dim fReg As New fRegPM
                fReg.sAppPath = sAppPath
                fReg.sAppName = sAppName
                fReg.sUIAppCode = sAppCode.ToUpper
                fReg.bAllowTrial = bAllowTrial
                fReg.iVariant = iVariant
                fReg.Initialize(oLic)
                If fReg.DialogResult <> DialogResult.Abort Then dlgResult = fReg.ShowDialog()
                fReg.Dispose()
            Else
                Dim fReg As New fRegisterSimple
                fReg.sAppPath = sAppPath
                fReg.sAppName = sAppName
                fReg.sUIAppCode = sAppCode.ToUpper
                fReg.bAllowTrial = bAllowTrial
                fReg.iVariant = iVariant
                fReg.Initialize(oLic)
                If fReg.DialogResult <> DialogResult.Abort Then dlgResult = fReg.ShowDialog()
                fReg.Dispose()
            End If
            Return dlgResult
        Catch ex As Exception
            Throw New ApplicationException(ex.Message & " (881)")
        End Try
    End Function

End Class
