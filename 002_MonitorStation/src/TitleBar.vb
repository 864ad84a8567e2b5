' Custom title bar for its parent form. Its buttons close, minimize, maximize or restore that
' form, and dragging the bar with the left button moves the form. The maximize and restore buttons
' swap visibility to match the window state. FormattedValue reads and writes the caption box's
' value.
Imports System.ComponentModel
Public Class TitleBar

#Region "Title Bar Controls"

    ''' <summary>
    ''' Drag state: set on mouse down and cleared on mouse up. The coordinates are the grab point
    ''' within this control.
    ''' </summary>
    Private _mouseDown As Boolean
    Private _lastX As Integer
    Private _lastY As Integer

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Me.ParentForm.Close()

    End Sub

    Private Sub TitleBar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Matches the buttons to the form's state when the bar first loads.
        SetButtonVisibility()

    End Sub

    Private Sub btnMinimize_Click(sender As Object, e As EventArgs) Handles btnMinimize.Click

        Me.ParentForm.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub btnMaximize_Click(sender As Object, e As EventArgs) Handles btnMaximize.Click

        Me.ParentForm.WindowState = FormWindowState.Maximized

        ' Runs after the state change so that restore replaces maximize.
        SetButtonVisibility()

    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click

        Me.ParentForm.WindowState = FormWindowState.Normal

        SetButtonVisibility()

    End Sub

    Private Sub SetButtonVisibility()

        ' Only the maximized state shows restore; the normal and minimized states show maximize.
        If Me.ParentForm.WindowState = FormWindowState.Maximized Then

            btnMaximize.Visible = False
            btnRestore.Visible = True

        Else

            btnMaximize.Visible = True
            btnRestore.Visible = False

        End If

    End Sub

    Private Sub TitleBar_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown

        _mouseDown = True

        _lastX = e.X
        _lastY = e.Y

    End Sub

    Private Sub TitleBar_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove

        If _mouseDown And e.Button = MouseButtons.Left Then

            ' The grab point is never updated. Because the bar moves with the form, the cursor
            ' lands back near it after each move. Example: grab at X=10, then move to X=25, and
            ' the form shifts right by 15.
            Dim x As Integer = Me.ParentForm.Left + (e.X - _lastX)
            Dim y As Integer = Me.ParentForm.Top + (e.Y - _lastY)
            Me.ParentForm.Location = New Point(x, y)

        End If

    End Sub

    Private Sub TitleBar_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp

        _mouseDown = False

    End Sub

    Private Sub btnIcon_Click(sender As Object, e As EventArgs) Handles btnIcon.Click

    End Sub

    ''' <summary>
    ''' These attributes show the property in the designer and save its value with the form.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always)>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
    <Browsable(True)>
    Public Property FormattedValue() As Object
        Get
            Return Me.txtCaption.Value
        End Get
        Set(value As Object)
            Me.txtCaption.Value = value
        End Set
    End Property

#End Region


End Class
