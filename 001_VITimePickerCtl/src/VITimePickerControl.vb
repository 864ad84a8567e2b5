' A time-of-day range picker: 48 label cells, one per half hour, sit stacked in a column, and the
' user drags over them with the left or middle button to select a contiguous span. Load creates
' the cells, and Resize recomputes their bounds through VITimeCell.CaculateLocation. Paint draws
' hour grid lines and labels around the cells. Mouse moves on every cell go to one handler, which
' tracks the hovered cell (painted red), the drag anchor and the selected range. When the range's
' ends change, that handler raises MyValueChanged with the range in seconds.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Public Class VITimePickerControl

    ''' <summary>
    ''' Raised only while dragging, and only when the anchor or end cell differs from the last
    ''' reported pair; sender is the picker itself.
    ''' </summary>
    Public Event MyValueChanged As System.Windows.Forms.MouseEventHandler
    ''' <summary>
    ''' Cells in index order: Load adds cell i at position i, so list positions and CellIndex values
    ''' match, which the selection loop relies on.
    ''' </summary>
    Private m_TimeCellList As New ArrayList
    ''' <summary>
    ''' Last hovered cell, remembered so its red hover colour can be replaced when the pointer
    ''' reaches another cell.
    ''' </summary>
    Private m_CurrentVITimeCell As VITimeCell
    ''' <summary>
    ''' Cell where the current drag began; Nothing when no left or middle button drag is in
    ''' progress.
    ''' </summary>
    Private m_StartSelectedVITimeCell As VITimeCell
    ''' <summary>
    ''' Last reported range in drag order, so the start may be greater than the end after an upward
    ''' drag.
    ''' </summary>
    Private m_StartIndex As Integer
    Private m_EndIndex As Integer
    ''' <summary>
    ''' Margins in pixels between the control's edges and the cell column; the left margin leaves
    ''' room for the hour labels drawn at x = 1.
    ''' </summary>
    Private m_OffsetTOP As Integer = 4
    Private m_OffsetBottom As Integer = 5
    Private m_OffsetRight As Integer = 3
    Private m_OffsetLeft As Integer = 20
    Private m_ColorSelected As Color = Color.Blue
    Private m_ColorBackGround As Color = Color.Khaki
    Private m_ColorGrid As Color = Color.DarkCyan


    Public Property MyColorGrid() As Color
        Get
            Return m_ColorGrid
        End Get
        Set(ByVal value As Color)
            m_ColorGrid = value
        End Set
    End Property
    Public Property MyColorSelected() As Color
        Get
            Return m_ColorSelected
        End Get
        Set(ByVal value As Color)
            m_ColorSelected = value
        End Set
    End Property
    Public Property MyColorBackGround() As Color
        Get
            Return m_ColorBackGround
        End Get
        Set(ByVal value As Color)
            m_ColorBackGround = value
        End Set
    End Property
    ''' <summary>
    ''' The offset setters only store the value; the cells move on the next Resize, when
    ''' SetLabelLocation runs again.
    ''' </summary>
    Public Property MyOffsetLeft() As Integer
        Get
            Return m_OffsetLeft
        End Get
        Set(ByVal value As Integer)
            m_OffsetLeft = value
        End Set
    End Property
    Public Property MyOffsetRight() As Integer
        Get
            Return m_OffsetRight
        End Get
        Set(ByVal value As Integer)
            m_OffsetRight = value
        End Set
    End Property
    Public Property MyOffsetTOP() As Integer
        Get
            Return m_OffsetTOP
        End Get
        Set(ByVal value As Integer)
            m_OffsetTOP = value
        End Set
    End Property
    Public Property MyOffsetBottom() As Integer
        Get
            Return m_OffsetBottom
        End Get
        Set(ByVal value As Integer)
            m_OffsetBottom = value
        End Set
    End Property
    Public ReadOnly Property MyStartIndex() As Integer
        Get
            Return m_StartIndex
        End Get
    End Property
    Public ReadOnly Property MyEndIndex() As Integer
        Get
            Return m_EndIndex
        End Get
    End Property

    ''' <summary>
    ''' Cell i covers minutes i*30 to i*30+30, so indices 0 to 47 span one day.
    ''' </summary>
    Private Sub VITimePickerControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        For i = 0 To 47
            Dim vitc As New VITimeCell(i)
            Me.Controls.Add(vitc)
            AddHandler vitc.MouseMove, AddressOf VITimeCell_MouseMove
            AddHandler vitc.MouseLeave, AddressOf VITimeCell_MouseLeave
            m_TimeCellList.Add(vitc)
        Next
        SetLabelLocation()
    End Sub
    ''' <summary>
    ''' Clears the selection and drag state without raising MyValueChanged; does nothing before Load
    ''' has created the cells.
    ''' </summary>
    Public Sub Reset()
        If m_TimeCellList.Count <= 0 Then Return
        Dim vitc As VITimeCell
        For Each vitc In m_TimeCellList
            vitc.IsSelected = False
            vitc.SetOriginalColor(m_ColorSelected, m_ColorBackGround)
        Next
        m_StartIndex = 0
        m_EndIndex = 0
        m_CurrentVITimeCell = Nothing
        m_StartSelectedVITimeCell = Nothing
    End Sub
    ''' <summary>
    ''' Positions every cell for the current control size and repaints it in its selected or
    ''' background colour.
    ''' </summary>
    Private Sub SetLabelLocation()
        If m_TimeCellList.Count <= 0 Then Return
        Dim vitc As VITimeCell
        For Each vitc In m_TimeCellList
            vitc.CaculateLocation(Me.Width, Me.Height, m_OffsetLeft, m_OffsetRight, m_OffsetTOP, m_OffsetBottom)
            vitc.SetOriginalColor(m_ColorSelected, m_ColorBackGround)
        Next

    End Sub
    ''' <summary>
    ''' Hit-tests in control coordinates against each cell's cached bounds, edges inclusive; returns
    ''' Nothing for points in the margins or outside the column.
    ''' </summary>
    Private Function GetTimeCell(ByVal x As Integer, ByVal y As Integer) As VITimeCell
        For Each vi As VITimeCell In m_TimeCellList
            If y >= vi.Y AndAlso y <= vi.Y + vi.H AndAlso x >= vi.X AndAlso x <= vi.X + vi.W Then
                Return vi
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Inclusive range test that accepts the two ends in either order, so dragging up or down
    ''' selects the same cells.
    ''' </summary>
    Private Function IsBetween(ByVal startIndex As Integer, ByVal EndIndex As Integer, ByVal CurrentIndex As Integer) As Boolean
        If CurrentIndex >= startIndex And CurrentIndex <= EndIndex Then Return True
        If CurrentIndex <= startIndex And CurrentIndex >= EndIndex Then Return True
        Return False

    End Function
    ''' <summary>
    ''' While a button is held, WinForms keeps sending moves to the cell where the press began, with
    ''' e.X and e.Y relative to that cell. The point is therefore shifted into control coordinates
    ''' and hit-tested to find the cell actually under the pointer.
    ''' </summary>
    Private Sub VITimeCell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim vi As VITimeCell
        Dim hoveredCell As VITimeCell = DirectCast(sender, VITimeCell)
        If e.Button = Windows.Forms.MouseButtons.Left Or e.Button = Windows.Forms.MouseButtons.Middle Then
            hoveredCell = Me.GetTimeCell(hoveredCell.Left + e.X, hoveredCell.Top + e.Y)
            If hoveredCell Is Nothing Then Return
        End If



        ' True only when the pointer has moved to a different cell than on the previous move; the
        ' first hover just paints red.
        Dim cellChanged As Boolean = False
        If m_CurrentVITimeCell Is Nothing Then
            hoveredCell.BackColor = Color.Red
        Else

            If Not m_CurrentVITimeCell.CellIndex = hoveredCell.CellIndex Then
                m_CurrentVITimeCell.SetOriginalColor(m_ColorSelected, m_ColorBackGround)
                hoveredCell.BackColor = Color.Red
                cellChanged = True
            End If
        End If
        If (e.Button = Windows.Forms.MouseButtons.Left) Or (e.Button = Windows.Forms.MouseButtons.Middle) Then
            If m_StartSelectedVITimeCell Is Nothing Then
                m_StartSelectedVITimeCell = hoveredCell
                m_StartSelectedVITimeCell.IsSelected = True
                ' A new anchor starts a new range, so the old one is cleared below as on a move to
                ' another cell.
                cellChanged = True
            End If
            ' Recomputes every cell's selected flag from anchor to hovered cell and repaints all
            ' but the hovered cell, which stays red.
            If cellChanged Then
                Dim i As Integer
                For i = 0 To m_TimeCellList.Count - 1
                    vi = DirectCast(m_TimeCellList.Item(i), VITimeCell)
                    vi.IsSelected = IsBetween(m_StartSelectedVITimeCell.CellIndex, hoveredCell.CellIndex, i)
                    If Not vi.CellIndex = hoveredCell.CellIndex Then
                        vi.SetOriginalColor(m_ColorSelected, m_ColorBackGround)
                    End If
                Next
                If Not m_StartIndex = m_StartSelectedVITimeCell.CellIndex OrElse Not m_EndIndex = hoveredCell.CellIndex Then
                    m_StartIndex = m_StartSelectedVITimeCell.CellIndex
                    m_EndIndex = hoveredCell.CellIndex
                    ' The range is sent in MouseEventArgs: X is the start in seconds and Y is
                    ' the end in seconds. They run from the upper cell to the lower one, so an
                    ' upward drag gives the same range as a downward one.
                    RaiseEvent MyValueChanged(Me, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.None, 0, StartEndSeconds(Math.Min(m_StartIndex, m_EndIndex), True), StartEndSeconds(Math.Max(m_StartIndex, m_EndIndex), False), 0))
                End If
            End If
        Else
            ' Any move without the left or middle button ends the drag, so the next press sets a
            ' new anchor.
            m_StartSelectedVITimeCell = Nothing

        End If
        m_CurrentVITimeCell = hoveredCell

    End Sub
    ''' <summary>
    ''' Start of a cell is index*1800 seconds, end is (index+1)*1800. For example, cells 3 to 5 give
    ''' 5400 to 10800, that is 01:30 to 03:00.
    ''' </summary>
    Private Function StartEndSeconds(ByVal index As Integer, ByVal startFlag As Boolean) As Integer
        Return IIf(startFlag, index * 1800, (index + 1) * 1800)
    End Function
    ''' <summary>
    ''' Does nothing until all 48 cells exist. It fills white from the origin to the last cell's
    ''' right edge and 4 pixels below its bottom. It then labels every fourth hour and draws one
    ''' grid line per hour.
    ''' </summary>
    Private Sub DrawFrame(ByVal sender As Windows.Forms.Control, ByRef lg As System.Drawing.Graphics)
        If m_TimeCellList.Count <> 48 Then Return
        Try
            Dim blackBrush As New SolidBrush(Color.Black)
            Dim p As New Pen(blackBrush, 1)
            Dim font As New Font("Arial", 7, FontStyle.Bold)
            Dim startX As Integer = 15
            Dim vi As VITimeCell
            vi = DirectCast(m_TimeCellList.Item(47), VITimeCell)
            Dim rightEnd As Integer = vi.X + vi.W
            Dim bottomEnd As Integer = vi.Y + vi.Height + 4
            Dim r As New System.Drawing.Rectangle(0, 0, rightEnd, bottomEnd)
            lg.FillRectangle(New SolidBrush(Color.White), r)
            Dim pGrid As New Pen(m_ColorGrid, 1)
            Dim lastRight As Integer
            Dim lastBottom As Integer
            For Each vi In m_TimeCellList
                Dim rightCurrent As Integer = vi.X + vi.W
                ' Indices 0, 8, 16 and so on start hours 0, 4, 8 and so on; each label is centred
                ' on that hour's top edge.
                If vi.CellIndex Mod 8 = 0 Then
                    lg.DrawString(vi.CellIndex / 2, font, blackBrush, 1, vi.Y - font.Height / 2 - 1)
                ElseIf vi.CellIndex = 47 Then
                    lg.DrawString(24, font, blackBrush, 1, vi.Y + vi.Height - font.Height / 2 - 1)
                End If
                If vi.CellIndex = 0 Then lastRight = vi.Y
                If vi.CellIndex Mod 8 = 0 Then
                    lg.DrawLine(pGrid, startX, vi.Y - 1, rightCurrent, vi.Y - 1)
                ElseIf vi.CellIndex Mod 2 = 0 Then
                    lg.DrawLine(pGrid, startX, vi.Y - 1, rightCurrent, vi.Y - 1)
                ElseIf vi.CellIndex = 47 Then
                    lg.DrawLine(pGrid, startX, vi.Y + vi.Height, rightCurrent, vi.Y + vi.Height)
                    lastBottom = vi.Y + vi.Height
                End If
            Next
            lg.DrawRectangle(p, r)

        Catch ex As Exception
        End Try
    End Sub
    Private Sub VITimeCell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim vi As VITimeCell = DirectCast(sender, VITimeCell)
            vi.SetOriginalColor(m_ColorSelected, m_ColorBackGround)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub VITimePickerControl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Try
            DrawFrame(DirectCast(sender, Windows.Forms.Control), e.Graphics)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Repaint is needed because the frame's size and grid lines follow the recomputed cell bounds.
    ''' </summary>
    Private Sub VITimePickerControl_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        SetLabelLocation()
        Me.Refresh()
    End Sub
End Class
''' <summary>
''' One half-hour cell. It caches its computed bounds for hit testing and keeps a selected flag that
''' only SetOriginalColor turns into a colour.
''' </summary>
Public Class VITimeCell
    Inherits System.Windows.Forms.Label
    Private m_Index As Integer
    Private m_X As Integer
    Private m_Y As Integer
    Private m_W As Integer
    Private m_H As Integer
    Private m_IsSelected As Boolean

    Public ReadOnly Property X() As Integer
        Get
            Return m_X
        End Get
    End Property
    Public ReadOnly Property Y() As Integer
        Get
            Return m_Y
        End Get
    End Property
    Public ReadOnly Property W() As Integer
        Get
            Return m_W
        End Get
    End Property
    Public ReadOnly Property H() As Integer
        Get
            Return m_H
        End Get
    End Property
    Public Property IsSelected() As Boolean
        Get
            Return m_IsSelected
        End Get
        Set(ByVal value As Boolean)
            m_IsSelected = value
        End Set
    End Property
    Public Property CellIndex() As Integer
        Get
            Return m_Index
        End Get
        Set(ByVal value As Integer)
            m_Index = value
        End Set
    End Property
    Public Sub New(ByVal Index As Integer)
        m_Index = Index
    End Sub
    ''' <summary>
    ''' Shows the selected or unselected colour from the flag, which also removes the red hover
    ''' colour.
    ''' </summary>
    Public Sub SetOriginalColor(ByVal selectedColor As Color, ByVal unSelectedColor As Color)
        If m_IsSelected Then
            Me.BackColor = selectedColor
        Else
            Me.BackColor = unSelectedColor
        End If

    End Sub
    ''' <summary>
    ''' Splits the usable height into 24 hour slots, and each pair of cells 2k and 2k+1 shares slot
    ''' k. For example, a height of 245 with offsets 4 and 5 gives fh = 9.833. For index 2, Y = 4 +
    ''' 10 + 1 = 15 and H = 4 + 20 - 15 = 9, halved to 4. Index 3 gets Y = 19 and H = 5. The +1
    ''' leaves a pixel above each hour for its grid line.
    ''' </summary>
    Public Sub CaculateLocation(ByVal containerWidth As Integer, ByVal containerHeight As Integer, ByVal leftOffset As Integer, _
    ByVal rightOffset As Integer, ByVal topOffset As Integer, ByVal bottomOffset As Integer)
        Dim fh As Double
        fh = (containerHeight - topOffset - bottomOffset) / 24
        m_Y = topOffset + CInt(fh * (m_Index \ 2)) + 1
        m_H = topOffset + CInt(fh * (m_Index \ 2 + 1)) - m_Y
        If m_Index Mod 2 = 0 Then
            m_H = m_H \ 2
        Else
            m_Y = m_Y + m_H \ 2
            m_H = m_H - m_H \ 2
        End If

        ' All cells share the same width and left edge, filling the space between the left and
        ' right margins.
        m_W = containerWidth - leftOffset - rightOffset
        m_X = leftOffset
        Me.Location = New Point(m_X, m_Y)
        Me.Size = New Size(m_W, m_H)
    End Sub

End Class
