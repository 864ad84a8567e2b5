Imports Elvivex.RES

''' <summary>
''' Checks that the ImageManagement resource accessors give usable results: each image list has a
''' pinned image count, GetImage returns an image for a set of raw ids and every eImageID value,
''' each CursorName loads a real cursor, and each action name maps to its own image index.
''' </summary>
Public Class ResImageTests

    <Fact>
    Public Sub ImageListsBuildWithEveryImage()
        ' These counts are pinned, so adding or removing a resource in any list makes this fail
        ' until the number is updated.
        Assert.Equal(10, ImageManagement.GetDarkImgList().Images.Count)
        Assert.Equal(15, ImageManagement.GetLightImgList().Images.Count)
        Assert.Equal(77, ImageManagement.GetNewMainImgList().Images.Count)
        Assert.Equal(33, ImageManagement.GetPtzImgList().Images.Count)
    End Sub

    <Fact>
    Public Sub GetImageServesWhatMonitorStationAsks()
        Dim ids As New List(Of Integer) From {100, 101, 102, 103, 104, 141, 147, 309}
        ' Every eImageID value is checked as well, so a new enum member with no image fails here.
        ids.AddRange([Enum].GetValues(GetType(ImageManagement.eImageID)).Cast(Of Integer)())
        For Each id In ids
            Assert.NotNull(ImageManagement.GetImage(id))
        Next
    End Sub

    ' Both have resources; GetImage had no case for them and gave Nothing.
    <Fact>
    Public Sub GetImageServesUnlock()
        Assert.NotNull(ImageManagement.GetImage(ImageManagement.GeneralImageList.Unlock_Dark))
        Assert.NotNull(ImageManagement.GetImage(ImageManagement.GeneralImageList.Unlock_White))
    End Sub

    <Fact>
    Public Sub GetCursorLoadsEveryCursor()
        For Each c As ImageManagement.CursorName In [Enum].GetValues(GetType(ImageManagement.CursorName))
            ' A cursor that comes back as the same object as Cursors.Default counts as one that
            ' did not load.
            Assert.NotSame(Cursors.Default, ImageManagement.GetCursor(c))
        Next
    End Sub

    ' "13-2 Camera Layout" fell through to 0, the index of "1 Camera Layout".
    <Fact>
    Public Sub EachActionNameHasItsOwnImage()
        Dim seen As New HashSet(Of Integer)
        For Each name In ImageManagement.GetActionImgNames()
            Dim i = ImageManagement.GetActionIndex(name)
            ' HashSet.Add returns False for an index already seen, and the action name is the
            ' failure message, so it shows which name clashes.
            Assert.True(seen.Add(i), name)
            Assert.NotNull(ImageManagement.GetActionImg(i))
        Next
    End Sub
End Class
