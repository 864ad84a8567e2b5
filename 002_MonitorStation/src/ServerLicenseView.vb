' Lists license details for the server items handed to the constructor. On load, each connected
' server is queried for its status, and one grid row is added per item, with placeholder cells
' when no status is available.
Imports System.Windows.Forms

Public Class ServerLicenseView
    Private m_aryLsi As ArrayList

    Private Sub ServerLicenseView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = My.Resources.OEMManagement.viewer()

        For Each lsi As Elvivex.UI.LocalServerItem In m_aryLsi
            Dim status As Elvivex.LIB.HealthMonitorStatus

            ' Only connected servers are queried. Any other item falls through to the row of
            ' Unknown cells.
            If lsi.Status = Elvivex.UI.LocalServerItem.ConnectionStatus.Connected Then
                status = Elvivex.UI.CommandChannelCommands.GetServerStatus(lsi)
            Else
                status = Nothing
            End If


            Dim s As String()
            If status Is Nothing Then
                s = New String() {lsi.Name, "Unknown", "Unknown", "Unknown"}
            Else
                ' The used count is derived from the status. With MaxCameras 16 and
                ' AvialableCameras 10, the row shows 16, 6, 10.
                s = New String() {lsi.Server.ServerName, status.MaxCameras.ToString,
                                  (status.MaxCameras - status.AvialableCameras).ToString,
                                  status.AvialableCameras.ToString,
                                  status.SerialNumber}
            End If
            dgLicense.Rows.Add(s)
        Next
    End Sub

    Public Sub New(ByRef aryLsi As ArrayList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_aryLsi = aryLsi
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
