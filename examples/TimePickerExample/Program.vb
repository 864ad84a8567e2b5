Imports System.Reflection
Imports VITimePickerCtl

' A form that hosts the time picker. Drag over the half-hour cells with the left button; closing the
' form prints the chosen range. With --drag the program drags over 07:00-10:30 itself, prints and exits.
Module Program

    Sub Main(ByVal args As String())
        Dim form As New Form With {.Text = "Time picker", .ClientSize = New Size(176, 264)}
        Dim picker As New VITimePickerControl()
        form.Controls.Add(picker)
        Dim range As MouseEventArgs = Nothing
        AddHandler picker.MyValueChanged, Sub(s, e) range = e
        AddHandler form.FormClosed,
            Sub(s, e)
                If range Is Nothing Then
                    Console.WriteLine("No range chosen")
                Else
                    Console.WriteLine("Chosen range: {0} - {1} (cells {2} to {3})", Clock(range.X), Clock(range.Y), picker.MyStartIndex, picker.MyEndIndex)
                End If
            End Sub
        If args.Contains("--drag") Then
            AddHandler form.Shown,
                Sub(s, e)
                    ' Left-button moves over cells 14 to 20, as the cells get them from a mouse drag.
                    Dim onMove = GetType(Control).GetMethod("OnMouseMove", BindingFlags.Instance Or BindingFlags.NonPublic)
                    For Each cell In picker.Controls.OfType(Of VITimeCell)().Where(Function(c) c.CellIndex >= 14 AndAlso c.CellIndex <= 20)
                        onMove.Invoke(cell, New Object() {New MouseEventArgs(MouseButtons.Left, 0, 1, 1, 0)})
                    Next
                    form.Close()
                End Sub
        End If
        Application.Run(form)
    End Sub

    ' Seconds of the day as hh:mm; the end of the last cell is 24:00.
    Private Function Clock(ByVal seconds As Integer) As String
        Return String.Format("{0:00}:{1:00}", seconds \ 3600, (seconds Mod 3600) \ 60)
    End Function
End Module
