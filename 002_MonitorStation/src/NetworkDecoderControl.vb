''' <summary>
''' Collapses the control to a title-bar height and restores it when the arrow picture, title label
''' or title panel is clicked, swapping the arrow image and tooltip and running the camera update
''' timer only while expanded.
''' </summary>
Public Class NetworkDecoderControl
    Dim m_lsi As Elvivex.UI.LocalServerItem
    Dim m_aryLsi As ArrayList
    Dim m_iCameraID As Integer
    Dim m_cli As Elvivex.UI.CameraLayoutItem
    Public Const REG_HEIGHT As Integer = 122
    Public Const MIN_HEIGHT As Integer = 21
    Dim m_tt As ToolTip
    Private Sub NetworkDecoderControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        m_tt = New ToolTip
        ' Uses the same down arrow as the expanded state; no tooltip is set until the first click.
        Me.picMaxMin.Image = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.GeneralImageList.Control_Down)
    End Sub

    Private Sub picMaxMin_Click(sender As Object, e As EventArgs) Handles picMaxMin.Click, lblTitle.Click, pnlTitle.Click
        ' Any height other than exactly MIN_HEIGHT counts as expanded, so the click collapses it.
        If Me.Height = MIN_HEIGHT Then
            m_tt.SetToolTip(Me.picMaxMin, My.Resources.Minimize)
            Me.Height = REG_HEIGHT
            Me.picMaxMin.Image = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.GeneralImageList.Control_Down)
            Me.tmrUpdateCamera.Start()
        Else
            m_tt.SetToolTip(Me.picMaxMin, My.Resources.Maximize)
            Me.Height = MIN_HEIGHT
            Me.picMaxMin.Image = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.GeneralImageList.Control_Up)
            Me.tmrUpdateCamera.Stop()
        End If
    End Sub
End Class
