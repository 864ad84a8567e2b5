''' <summary>
''' A video server's licence counts as it reports them.
''' </summary>
<Serializable()> _
Public Class HealthMonitorStatus

    Public MaxCameras As Integer
    Public AvialableCameras As Integer
    Public SerialNumber As String

End Class
