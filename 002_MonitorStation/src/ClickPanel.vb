''' <summary>
''' A clickable tile control shows a title and subtext, raises one ClickPanelClicked event for
''' clicks on its panel or either label, and draws a single border while the mouse is over it.
''' Setting SizeOption resizes it through SetSize, which derives panel and control sizes from fixed
''' unit dimensions and the border width.
''' </summary>
Public Class ClickPanel
    Public Enum ColorChoices
        Green
        Red
        LightBlue
        DarkBlue
        Orange
        Purple
    End Enum
    Public Enum SizeOptions
        SingleUnit
        DoubleUnit
        HalfUnit
    End Enum

    Public Property MainTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal value As String)
            lblTitle.Text = value
        End Set
    End Property
    Public Property SubText() As String
        Get
            Return lblSubText.Text
        End Get
        Set(ByVal value As String)
            lblSubText.Text = value
        End Set
    End Property

    Private m_ColorChoice As ColorChoices = ColorChoices.Red
    ''' <summary>
    ''' Defaults to SingleUnit, but nothing is resized until SizeOption is assigned.
    ''' </summary>
    Private m_Size As SizeOptions
    Private m_BorderSize As Integer = 0
    Private m_UnitHeight As Integer = 100
    Private m_UnitWidth As Integer = 200
    Private Const LABEL_SMALL_Y As Integer = 13
    Public Event ClickPanelClicked(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Property SizeOption() As SizeOptions
        Get
            Return m_Size
        End Get
        Set(ByVal value As SizeOptions)
            m_Size = value
            SetSize()
        End Set
    End Property

    ''' <summary>
    ''' A click on pnlMain or either label raises the event, and sender is the clicked child rather
    ''' than this control.
    ''' </summary>
    Private Sub pnlMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlMain.Click, lblTitle.Click, lblSubText.Click
        RaiseEvent ClickPanelClicked(sender, e)
    End Sub

    Private Sub pnlMain_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlMain.MouseEnter

        BorderStyle = Windows.Forms.BorderStyle.FixedSingle


    End Sub

    ' Check the mouse location whenever the mouse is removed from a control  
    Private Sub pnlMain_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, pnlMain.MouseLeave, lblTitle.MouseLeave, lblSubText.MouseLeave

        ' Both corners are converted to screen coordinates, and the mouse point is offset by Left
        ' and Top before the comparison.
        Dim myTopLeft As Point = PointToScreen(New Point(Left, Top))
        Dim myBottomRight As Point = PointToScreen(New Point(Right, Bottom))
        Dim mouseLoc As Point = New Point(Control.MousePosition.X + Left, Control.MousePosition.Y + Top)


        ' The border stays unless the point is on or beyond an edge of that rectangle.
        If (mouseLoc.X <= myTopLeft.X) Or (mouseLoc.Y <= myTopLeft.Y) Or (mouseLoc.X >= myBottomRight.X) Or (mouseLoc.Y >= myBottomRight.Y) Then
            BorderStyle = Windows.Forms.BorderStyle.None
        End If

    End Sub
    ''' <summary>
    ''' With the defaults (100 by 200, border 0), DoubleUnit gives height 206 and HalfUnit gives 100
    ''' \ 2 - 2 = 48, and width is 200 in every case.
    ''' </summary>
    Private Sub SetSize()
        Dim panelHeight As Integer
        Dim panelWidth As Integer
        Select Case m_Size
            Case SizeOptions.SingleUnit
                panelHeight = m_UnitHeight
                panelWidth = m_UnitWidth
            Case SizeOptions.DoubleUnit
                panelWidth = m_UnitWidth
                panelHeight = (2 * m_UnitHeight + m_BorderSize + 6)
            Case SizeOptions.HalfUnit
                panelWidth = m_UnitWidth
                panelHeight = m_UnitHeight \ 2 - 2
                ' Only HalfUnit moves the title, and other sizes leave it where it was.
                lblTitle.Top = LABEL_SMALL_Y
            Case Else ''SingleUnit
                panelHeight = m_UnitHeight
                panelWidth = m_UnitWidth
        End Select
        ' The control grows by the border on each side, and pnlMain is inset by m_BorderSize.
        Me.Height = panelHeight + 2 * m_BorderSize
        Me.Width = panelWidth + 2 * m_BorderSize
        pnlMain.Height = panelHeight
        pnlMain.Top = m_BorderSize
        pnlMain.Width = panelWidth
        pnlMain.Left = m_BorderSize

    End Sub
End Class
