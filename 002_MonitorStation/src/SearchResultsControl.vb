Imports Elvivex
Imports Elvivex.UI
Public Class SearchResultsControl
    Private m_iSearchID As Integer
    Public Sub New(iSearchID As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        m_iSearchID = iSearchID
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub SearchResultsControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        UI.FormStyler.FormatControls(Me, False)

        ' The designer adds two items, so index 0 exists; a DropDownList shows no choice until one
        ' is set.
        cboResultType.SelectedIndex = 0
    End Sub
End Class
