Imports System.Reflection
Imports VITimePickerCtl

''' <summary>
''' Drives a VITimePickerControl by raising mouse moves on its cells through reflection. A move with
''' no button comes before each drag. The test reads the range from MyValueChanged and checks
''' MyStartIndex, MyEndIndex and each cell's IsSelected, then checks that Reset clears them.
''' </summary>
Public Class TimePickerTests

    Private Shared Sub MoveOver(cell As Control, button As MouseButtons)
        ' OnMouseMove is protected, so it is reached by reflection; only the button matters here,
        ' and the position is fixed at (1, 1).
        Dim onMove = GetType(Control).GetMethod("OnMouseMove", BindingFlags.Instance Or BindingFlags.NonPublic)
        onMove.Invoke(cell, New Object() {New MouseEventArgs(button, 0, 1, 1, 0)})
    End Sub

    <Fact>
    Public Sub DragOverCellsPicksRangeAndResetClearsIt()
        Using f As New Form()
            Dim picker As New VITimePickerControl()
            f.Controls.Add(picker)
            f.Show()
            Dim cells = picker.Controls.OfType(Of VITimeCell)().ToList()
            ' Forty-eight cells make a day of half-hour slots, so each cell spans 1800 seconds and
            ' 48 × 1800 is 86400.
            Assert.Equal(48, cells.Count)
            Dim ranges As New List(Of Point)
            AddHandler picker.MyValueChanged, Sub(s, e) ranges.Add(New Point(e.X, e.Y))

            MoveOver(cells(14), MouseButtons.None)
            For i = 14 To 20
                MoveOver(cells(i), MouseButtons.Left)
            Next

            ' The reported range ends one slot past the last cell: cells 14 to 20 give 25200 to
            ' 37800 seconds, while MyEndIndex stays at the inclusive 20.
            Assert.Equal(New Point(14 * 1800, 21 * 1800), ranges.Last())
            Assert.Equal(14, picker.MyStartIndex)
            Assert.Equal(20, picker.MyEndIndex)
            Assert.True(cells(17).IsSelected)
            Assert.False(cells(21).IsSelected)

            ' Upward, the same slots give the same range.
            MoveOver(cells(20), MouseButtons.None)
            For i = 20 To 14 Step -1
                MoveOver(cells(i), MouseButtons.Left)
            Next
            Assert.Equal(New Point(14 * 1800, 21 * 1800), ranges.Last())

            ' A press that stays in one cell picks that cell alone.
            MoveOver(cells(30), MouseButtons.None)
            MoveOver(cells(30), MouseButtons.Left)
            ' A single cell still spans a full slot, 54000 to 55800 seconds.
            Assert.Equal(New Point(30 * 1800, 31 * 1800), ranges.Last())
            Assert.Equal({30, 30}, {picker.MyStartIndex, picker.MyEndIndex})
            Assert.Equal({30}, cells.Where(Function(c) c.IsSelected).Select(Function(c) c.CellIndex).ToArray())

            ' After Reset both indices return to 0 and no cell stays selected.
            picker.Reset()
            Assert.Equal(0, picker.MyStartIndex)
            Assert.Equal(0, picker.MyEndIndex)
            Assert.False(cells.Any(Function(c) c.IsSelected))
        End Using
    End Sub
End Class
