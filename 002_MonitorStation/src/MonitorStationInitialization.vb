' Prepares the monitoring application's startup form by aligning the UI culture with the current
' culture, pointing configuration at the registry, loading OEM settings and choosing branding
' images. When IsOEM is false the company logo is shown, and under en-US a stretched backsplash
' replaces the product label, logo and title. The constructor then starts temporary-file cleanup
' on a background thread and reads hardware decoder support, ignoring any failure so the form
' still opens.
Imports Elvivex.LIB
Imports Elvivex.UI
Imports Elvivex.UI.OEMControl
Imports System.Threading

Public Class MonitorStationInitialization

    Public Sub New()

        Try
            ' This makes resource lookups and the en-US check follow the current culture; a
            ' failure is only written to debug output.
            Thread.CurrentThread.CurrentUICulture = Thread.CurrentThread.CurrentCulture
        Catch ex As Exception
            Debug.Print("MSEx: " & ex.ToString)
        End Try
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblVersion.Text = Application.ProductVersion
        '\ Setting the registry setting.
        VIConfig.SetConfigMode(VIConfig.ConfigSource.Registry, "Software\ElviVex\Monitor Station", "")
        '---- OEM settings
        OEMControl.glbOEMControl.Load(OEMProductType.None, "")
        Me.Icon = My.Resources.OEMManagement.viewer
        If Not IsOEM() Then
            picCompany.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.GeneralImageList.ElviVexLogo)

        End If
        If Not IsOEM() AndAlso Thread.CurrentThread.CurrentUICulture.Name = "en-US" Then
            pnlMain.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.GeneralImageList.Backsplash)
            pnlMain.BackgroundImageLayout = ImageLayout.Stretch
            lblProduct.Visible = False
            picCompany.Visible = False
            lblTitle.Visible = False
        End If
        lblProduct.Text = My.Resources.OEMManagement.MonitorStation
        Dim thrdDeletingTempFiles As New Thread(AddressOf DeletingTempFiles)
        ' As a background thread it won't keep the process alive once the form closes.
        thrdDeletingTempFiles.IsBackground = True
        thrdDeletingTempFiles.Start()
        CheckHWSupport()
    End Sub
    Private Sub CheckHWSupport()
        ' Both values are read and then dropped; any exception is swallowed.
        Try
            Dim h264 As Boolean = HWCodecSupportConfig.bIsH264HWDecoderSupported
            Dim H265 As Boolean = HWCodecSupportConfig.bIsH265HWDecoderSupported
        Catch ex As Exception 'Not to break the lauch
        End Try
    End Sub

    Private Sub pnlClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub DeletingTempFiles()
        Dim UserID As Integer = 0
        Elvivex.LIB.VI.DeleteTempFiles(UserID)
    End Sub
End Class
