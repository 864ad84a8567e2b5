''' <summary>
''' When the control loads, sets the live tile view's background to dark grey (RGB 83, 83, 83) and
''' creates a static tile.
''' </summary>
Public Class NewWorkspaceDefaultControl
    Private Sub NewWorkspaceDefaultControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ltvLive.BackColor = Drawing.Color.FromArgb(83, 83, 83)

        Dim st As New Infragistics.Win.UltraWinLiveTileView.StaticTile

    End Sub
End Class
