Imports System.IO
Imports ElviVex.Management

' 006 file and string helpers and the board table.
Public Class ManagementFileTests

    <Fact>
    Public Sub FoldersAndFileCollections()
        ' A GUID in "N" form gives each run its own temporary root, so repeated or parallel runs
        ' never share files, and the Finally block removes it again.
        Dim root As String = Path.Combine(Path.GetTempPath(), "vi" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        ' The code's own backslash paths (mapped to folders by MONO_IOMAP, plain names without it).
        Dim made As String = root & "\Cameras\22"
        Try
            ' CreateFolders has to build both missing levels in one call, since neither the
            ' Cameras folder nor its child exists yet.
            Assert.True(VI.CreateFolders(made))
            Assert.True(Directory.Exists(made))
            File.WriteAllBytes(Path.Combine(root, "a.avi"), New Byte(99) {})
            File.WriteAllBytes(Path.Combine(root, "b.wmv"), New Byte(49) {})
            File.WriteAllBytes(Path.Combine(root, "c.txt"), New Byte(9) {})
            ' 160 is 100 + 50 + 10 bytes: the .txt file counts toward the size, and the folders
            ' made above add nothing because they hold no files.
            Assert.Equal(160L, VI.GetFolderSize(root))
            Dim clips As String() = VI.ReverseFileCollection(VI.LoadFileCollection(root, False))
            ' Only the .avi and .wmv files are expected, so the .txt file must be left out of the
            ' collection, and after reversal the order is a then b.
            Assert.Equal({"a.avi", "b.wmv"}, clips.Select(Function(f) Path.GetFileName(f)).ToArray())
            Dim folders As String() = {"01.05.2019", "12.24.2021", "06.30.2020"}
            ' The array is sorted in place, and the expected order puts the latest year first,
            ' whatever the month and day.
            VI.SortArrayByYear(folders)
            Assert.Equal({"12.24.2021", "06.30.2020", "01.05.2019"}, folders)
            Dim names As String() = {"a", "c", "b"}
            ' Names with no date in them still come back in descending order.
            VI.SortArrayByYear(names)
            Assert.Equal({"c", "b", "a"}, names)
            ' Month comes before day, and each is padded to two digits.
            Assert.Equal("03.04.2021", VI.GetDateFolderName(New Date(2021, 3, 4)))
            ' A clip whose stored checksum does not match is left as it was.
            Dim clip As String = Path.Combine(root, "a.avi")
            ' The 100 zero bytes are replaced by 100 bytes of 7, so the check runs on content that
            ' carries no matching stored checksum.
            File.WriteAllBytes(clip, Enumerable.Repeat(CByte(7), 100).ToArray())
            Assert.False(VI.VerifyAVICheckSum(clip))
            Assert.Equal(Enumerable.Repeat(CByte(7), 100).ToArray(), File.ReadAllBytes(clip))
        Finally
            ' The two nested folders are removed first, through the same backslash paths that made
            ' them, before the recursive delete of the root.
            Directory.Delete(made)
            Directory.Delete(root & "\Cameras")
            Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub StringHelpers()
        Assert.Equal("MJPG", VI.FourCCToString(VI.FourCCValue.MJPG))
        Assert.Equal("O''Neil", VI.rq("O'Neil"))
        Assert.Equal({"d", "d", "x"}, {VI.nz(DBNull.Value, "d"), VI.nz("", "d"), VI.nz("x", "d")})
        Assert.Equal(5, VI.nz(5, "d"))
        Assert.Equal({0, 0, 7}, {CInt(VI.nzero(DBNull.Value)), CInt(VI.nzero("abc")), CInt(VI.nzero(7))})
        ' SpaceString is expected to pad short text with spaces, cut long text to the width, and
        ' give all spaces for Nothing.
        Assert.Equal({"ab  ", "abcd", "   "}, {VI.SpaceString("ab", 4), VI.SpaceString("abcdef", 4), VI.SpaceString(Nothing, 3)})
    End Sub

    <Fact>
    Public Sub BoardCapabilityTable()
        Dim m As New Model()
        Assert.True(m.Load("MP720", False))
        ' The MP720 row gives 24 cameras, which is 3 boards times 8 cameras per board.
        Assert.Equal({24, 3, 8, 25}, {CInt(m.MaxCameras), m.BoardCount, m.CamerasPerBoard, CInt(m.MaxFramesPerGroup)})
        ' A board name that has no row makes Load return False.
        Assert.False(m.Load("NOBOARD"))
        Assert.NotNull(m.Ex)
    End Sub

End Class
