''' <summary>
''' A camera's command stream to its video server. Each PTZ action is one request on the
''' command channel; Close stops further sending.
''' </summary>
Public Class VIStream

    Private m_Camera As Camera
    Private m_IP As String
    Private m_Port As Integer
    Private m_Closed As Boolean

    Public Sub New(ByVal cam As Camera, ByVal ip As String, ByVal port As Integer)
        m_Camera = cam
        m_IP = ip
        m_Port = port
    End Sub

    ''' <summary>
    ''' Sends a Ptz_Operation request: FileName holds the camera ID, Parameter1 the action name
    ''' (e.g. "cmdPanLeft") and FrameNumber the speed (0-100). Returns whether the server took it.
    ''' </summary>
    Public Function doPTZAction(ByVal action As String, ByVal speed As Integer) As Boolean
        If m_Closed Then Return False
        Dim rh As New ElviVex.Management.RequestHeader
        rh.CommandCode = ElviVex.Management.CommandCodes.Ptz_Operation
        rh.FileName = m_Camera.CameraID.ToString()
        rh.Parameter1 = action
        rh.FrameNumber = speed
        Return VI.StartClient(m_IP, rh, m_Port)
    End Function

    Public Sub Close()
        m_Closed = True
    End Sub

End Class
