Imports System.IO
Imports System.Text
Imports System.Collections.Generic

Namespace Global.CommonLibrary
    ''' <summary>
    ''' File routines of the licence dialogs: settings files of "key=value" lines and plain text
    ''' files. HashString and RegValueWrite are helperClasses.commLib's.
    ''' </summary>
    Public Module modCommon

        ''' <summary>
        ''' Reads "key&lt;cSep&gt;value" lines, split at the first separator. Keys ignore case. A missing
        ''' or unreadable file gives an empty dictionary.
        ''' </summary>
        Public Function ReadSettingBINFile(ByVal sPath As String, ByVal cSep As Char) As Dictionary(Of String, String)
            Dim dictSettings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Try
                If Not File.Exists(sPath) Then Return dictSettings
                For Each sLine As String In File.ReadAllLines(sPath, Encoding.UTF8)
                    Dim iSep As Integer = sLine.IndexOf(cSep)
                    If iSep > 0 Then dictSettings(sLine.Substring(0, iSep).Trim) = sLine.Substring(iSep + 1).Trim
                Next
            Catch ex As Exception
            End Try
            Return dictSettings
        End Function

        ''' <summary>
        ''' Overwrites sPath with one "key&lt;cSep&gt;value" line per pair; the folder is created when missing.
        ''' </summary>
        Public Sub WriteSettingBINFile(ByVal sPath As String, ByVal dictSettings As Dictionary(Of String, String), ByVal cSep As Char)
            Try
                Dim sbFile As New StringBuilder("")
                For Each oPair As KeyValuePair(Of String, String) In dictSettings
                    sbFile.Append(oPair.Key & cSep & oPair.Value & vbCrLf)
                Next
                WriteTextFile(sPath, sbFile.ToString, True, 0)
            Catch ex As Exception
                Throw New ApplicationException(ex.Message & " (1301)")
            End Try
        End Sub

        ''' <summary>
        ''' Lines of sPath keyed by their 0-based line number, from line iStart on; bTrim trims each line.
        ''' </summary>
        Public Function ReadFileLines(ByVal sPath As String, ByVal bTrim As Boolean, ByVal iStart As Integer) As SortedDictionary(Of Integer, String)
            Try
                Dim dictLines As New SortedDictionary(Of Integer, String)
                Dim aLines() As String = File.ReadAllLines(sPath)
                For iLine As Integer = Math.Max(iStart, 0) To aLines.Length - 1
                    dictLines.Add(iLine, CStr(IIf(bTrim, aLines(iLine).Trim, aLines(iLine))))
                Next
                Return dictLines
            Catch ex As Exception
                Throw New ApplicationException(ex.Message & " (1302)")
            End Try
        End Function

        ''' <summary>
        ''' Writes sText to sPath (overwriting, or appending when bOverwrite is False) and creates the
        ''' folder when missing. iMode is not read.
        ''' </summary>
        Public Sub WriteTextFile(ByVal sPath As String, ByVal sText As String, ByVal bOverwrite As Boolean, ByVal iMode As Integer)
            Try
                ' The folder ends at the last "\" or "/", as the callers join paths with "\".
                Dim iFolder As Integer = sPath.LastIndexOfAny(New Char() {"\"c, "/"c})
                If iFolder > 0 AndAlso Not Directory.Exists(sPath.Substring(0, iFolder)) Then Directory.CreateDirectory(sPath.Substring(0, iFolder))
                If bOverwrite Then
                    File.WriteAllText(sPath, sText, Encoding.UTF8)
                Else
                    File.AppendAllText(sPath, sText, Encoding.UTF8)
                End If
            Catch ex As Exception
                Throw New ApplicationException(ex.Message & " (1303)")
            End Try
        End Sub

    End Module
End Namespace
