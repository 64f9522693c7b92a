Imports System.IO
Imports Xunit

Public Class OptionsProcessingTests

    ' --- one file in the processing queue ---

    <Fact>
    Public Sub TargetPathFromPhotoDateElseFileDate()
        Dim sRoot As String = Path.Combine(Path.GetTempPath(), "target")
        ' The source file need not exist; the target path keeps only its file name, IMG_1.jpg.
        Dim oFile As New clsProcessFile(New EXIF_Helper.exifBasicInfo(Path.Combine("src", "IMG_1.jpg"), False))
        oFile.SourceFileDate = New Date(2019, 12, 1)

        ' The target is root/yyyy/MM/file name. An explicit date of 9 April 2023 gives 2023/04,
        ' while Nothing falls back to SourceFileDate and gives 2019/12.
        oFile.SetTargetPath(New Date(2023, 4, 9), sRoot)
        Assert.Equal(Path.Combine(sRoot, "2023", "04", "IMG_1.jpg"), oFile.TargetPath)
        oFile.SetTargetPath(Nothing, sRoot)
        Assert.Equal(Path.Combine(sRoot, "2019", "12", "IMG_1.jpg"), oFile.TargetPath)
    End Sub

    <Fact>
    Public Sub ResultStringNamesTheResultCodes()
        Dim oFile As New clsProcessFile
        ' A file with no results gives an empty string.
        Assert.Equal("", oFile.ResultString)
        ' Codes are named in list order and joined with ", ": 2 is Rotated, 7 Resized, 9
        ' Watermarked and 1 OK. The next check covers the remaining codes 3 to 11.
        oFile.ProcessingResults.AddRange({2, 7, 9, 1})
        Assert.Equal("Rotated, Resized, Watermarked, OK", oFile.ResultString)
        ' The results list can also be replaced whole, not only appended to.
        oFile.ProcessingResults = New List(Of Integer) From {4, 6, 3, 8, 10, 5, 11}
        Assert.Equal("Skipped (Exists), Skipped (Deleted), Rotate Failed, Resize Failed, Watermark Failed, Error, Reviewed", oFile.ResultString)
    End Sub

    ' --- deleted photos file ---

    <Fact>
    Public Sub DeletedPhotosRoundTripAndMissingFileGivesEmpty()
        Dim sPath As String = Path.Combine(Path.GetTempPath(), "datDeletes" & Guid.NewGuid.ToString("N") & ".bin")
        Dim oPic As New clsDeletedPic With {.DeletedPath = "/photos/A.jpg", .PhotoDate = New Date(2020, 1, 2)}
        ' The restore entry is keyed by a lowercased archive path while ArchivePath keeps its
        ' case, and the round trip must preserve both.
        oPic.RestoreInfos.Add("/photos/a.jpg.del", New clsRestoreInfo With {.ArchivePath = "/photos/A.jpg.del", .DeletionDate = New Date(2024, 5, 6)})
        Dim cDeletes As New Dictionary(Of String, clsDeletedPic) From {{"/photos/a.jpg", oPic}}
        Try
            Assert.True(clsDeletedPic.SerializeDeletes(cDeletes, sPath))
            Dim cBack As Dictionary(Of String, clsDeletedPic) = clsDeletedPic.DeSerializeDeletes(sPath)
            Dim oBack As clsDeletedPic = cBack("/photos/a.jpg")
            Assert.Equal("/photos/A.jpg", oBack.DeletedPath)
            Assert.Equal(New Date(2020, 1, 2), oBack.PhotoDate)
            Assert.Equal("/photos/A.jpg.del", oBack.RestoreInfos("/photos/a.jpg.del").ArchivePath)
            Assert.Equal(New Date(2024, 5, 6), oBack.RestoreInfos("/photos/a.jpg.del").DeletionDate)
        Finally
            ' Finally removes the file even when an assertion fails, which also sets up the
            ' missing-file check below.
            File.Delete(sPath)
        End Try
        ' A file that no longer exists and an empty path both load as an empty dictionary.
        Assert.Empty(clsDeletedPic.DeSerializeDeletes(sPath))
        Assert.Empty(clsDeletedPic.DeSerializeDeletes(""))
    End Sub

End Class
