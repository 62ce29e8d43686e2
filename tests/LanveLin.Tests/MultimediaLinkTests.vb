Imports Xunit

''' <summary>
''' How a multimedia file's link is stored: relative to the folder of its type where it lies in it.
''' </summary>
Public Class MultimediaLinkTests
    <Fact>
    Public Sub AFileOfThePicturesFolderIsLinkedByItsNameWhetherOrNotTheFolderEndsInABackslash()
        For Each Folder As String In {"C:\Pictures", "C:\Pictures\"}
            LanveLin.ES.DirForPic = Folder
            Assert.Equal("stage.png", LanveLin.ES.FilenameSeparated("C:\Pictures\stage.png", "Picture"))
        Next
        LanveLin.ES.DirForPic = ""
    End Sub
End Class
