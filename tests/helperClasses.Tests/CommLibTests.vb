Imports Xunit

Public Class CommLibTests
    <Fact>
    Public Sub HashStringOfKnownText()
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", commLibHash("abc"))
    End Sub
    Private Function commLibHash(s As String) As String
        Return helperClasses.commLib.HashString(s).ToLower()
    End Function
End Class
