' Hosts one server setup page inside its main panel and routes the dialog buttons to it. SetMode
' builds the page, subscribes to its topmost event and calls AddTabPage, which hands over the
' Apply button, embeds the page's form as a child control and keeps the page for saving. OK saves
' only while Apply is still enabled, and Apply saves and then disables itself.
Imports System.Windows.Forms
Public Class ServerSetupSingleForm
    Private m_tv As TreeView
    Private m_sTab As Elvivex.UI.ServerSetupInterface
    Private m_aryLsi As ArrayList
    Public Enum ServerSetupMode
        SetupServers
    End Enum

    Public Sub New(ByRef tv As TreeView, ByRef aryLsi As ArrayList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        m_tv = tv
        m_aryLsi = aryLsi
    End Sub

    Public Sub SetMode(newMode As ServerSetupMode)
        Dim tab As Elvivex.UI.ServerSetupInterface
        Select Case newMode
            Case ServerSetupMode.SetupServers

                ' The page receives the shared tree view, the current user name and password from
                ' the station options, and the server list.
                tab = New Elvivex.UI.ServersOverviewTab(m_tv, Elvivex.UI.MonitorStationEx.m_mOptions.CurrentUserName, Elvivex.UI.MonitorStationEx.m_mOptions.CurrentPassword, m_aryLsi)
                AddHandler DirectCast(tab, Elvivex.UI.ServersOverviewTab).ChangeFromTopMost, AddressOf ChangeFromTopMost
                AddTabPage(tab)
        End Select
    End Sub

    Private Sub ChangeFromTopMost()
        TopMost = False
    End Sub

    Private Sub AddTabPage(ByVal dTab As Elvivex.UI.ServerSetupInterface)
        With dTab
            .SetApplyButton(btnApply)
            Dim fTab As Form = dTab.GetSetupForm()
            m_sTab = dTab

            If fTab Is Nothing = False Then
                ' A form must stop being top-level before it can be added to another control's
                ' Controls collection.
                fTab.TopLevel = False
                pnlMain.Controls.Add(fTab)
                fTab.Show()
            End If

        End With
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If btnApply.Enabled AndAlso Not m_sTab Is Nothing Then
            m_sTab.SaveServerInfo()
        End If
        Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If m_sTab Is Nothing = False Then
            m_sTab.SaveServerInfo()
        End If
        btnApply.Enabled = False
    End Sub

    Private Sub ServerSetupSingleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Icon = My.Resources.OEMManagement.viewer()
    End Sub
End Class
