Imports Mp3FindDuplicate

Public Class TagTests
    ''' <summary>
    ''' Every test reads through the program's AudioFile the same way, with all four flags True.
    ''' </summary>
    Private Function Read(ByVal file As String) As Tag.AudioFile
        Return New Tag.AudioFile(file, True, True, True, True)
    End Function

    <Fact>
    Public Sub Mp3TagsLengthAndBitRate()
        Dim mp3 = Read(Path.Combine(Data, "song.mp3"))
        Assert.Equal({"Yesterday Once More", "The Carpenters", "Now and Then", "Pop"}, {mp3.Title, mp3.Artist, mp3.Album, mp3.Genre})
        ' Length is TotalSeconds as mm:ss, so 2 s gives 00:02. The bit rate is compared as its
        ' whole number.
        Assert.Equal({"00:02", "2", "128"}, {mp3.Length, CStr(mp3.TotalSeconds), CStr(mp3.Bitrate)})
        Assert.False(mp3.AnyError)
    End Sub

    <Fact>
    Public Sub WmaTagsLengthAndBitRate()
        Dim wma = Read(Path.Combine(Data, "song.wma"))
        Assert.Equal({"Moon River", "Audrey Hepburn", "Breakfast at Tiffany's", "Soundtrack"}, {wma.Title, wma.Artist, wma.Album, wma.Genre})
        Assert.Equal({"00:03", "3", "64"}, {wma.Length, CStr(wma.TotalSeconds), CStr(wma.Bitrate)})
        Assert.False(wma.AnyError)
        ' Its Content Description gives the title no length.
        Dim untitled = Read(Path.Combine(Data, "untitled.wma"))
        Assert.Equal({"", "Audrey Hepburn", "Breakfast at Tiffany's", "Soundtrack"}, {untitled.Title, untitled.Artist, untitled.Album, untitled.Genre})
        Assert.Equal({"00:03", "3", "64"}, {untitled.Length, CStr(untitled.TotalSeconds), CStr(untitled.Bitrate)})
    End Sub

    <Fact>
    Public Sub WmaThatIsNotAsfAndAFileWithNoExtensionAreFlagged()
        ' fake.wma is MP3 data under a .wma name, and song has no extension. Both set AnyError;
        ' the fake leaves its tags and length empty, and the bare file still keeps its name.
        Dim dir = Folder()
        Add(dir, "song.mp3", "fake.wma", "song")
        Dim wma = Read(Path.Combine(dir, "fake.wma"))
        Assert.True(wma.AnyError)
        Assert.Equal({"", "", "", "", ""}, {wma.Title, wma.Artist, wma.Album, wma.Genre, wma.Length})
        Dim bare = Read(Path.Combine(dir, "song"))
        Assert.True(bare.AnyError)
        Assert.Equal("song", bare.Name)
    End Sub
End Class
