''' <summary>
''' A short-lived notice form shown after a camera is selected. When it loads, it places itself near
''' the bottom-right corner of the primary screen and sends one camera-switch server event built
''' from its ServerID and CameraID, so both must be set before Show. A timer then counts down, fades
''' the form and closes it.
''' </summary>
Public Class CameraSelectedInfo

    Private m_iTicksToKill As Integer = 30
    Private m_iServerID As Integer
    Private m_iCameraID As Integer

    Private Sub tmrSelect_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrSelect.Tick
        ' Starting from 30, the first 21 ticks change nothing. Counts 9 down to 1 set opacity from
        ' 0.9 to 0.1, and the 31st tick, at count 0, closes the form.
        If m_iTicksToKill < 1 Then
            Me.Close()
        ElseIf m_iTicksToKill < 10 Then
            Me.Opacity = m_iTicksToKill / 10
        End If
        m_iTicksToKill -= 1
    End Sub

    Private Sub CameraSelectedInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim currentScreen As Screen = Screen.PrimaryScreen
        ' Bounds covers the whole screen, so the form sits 5 pixels in from the right edge and 48
        ' pixels above the bottom edge.
        Me.Left = currentScreen.Bounds.Left + currentScreen.Bounds.Width - (Me.Width + 5)
        Me.Top = currentScreen.Bounds.Top + currentScreen.Bounds.Height - (Me.Height + 48)

        SendSwitchCommand()
    End Sub

    Public Property CameraName() As String
        Get
            Return txtCameraName.Text
        End Get
        Set(ByVal value As String)
            txtCameraName.Text = value
        End Set
    End Property

    Public Property ServerID() As Integer
        Get
            Return m_iServerID
        End Get
        Set(ByVal value As Integer)
            m_iServerID = value
        End Set
    End Property

    Public Property CameraID() As Integer
        Get
            Return m_iCameraID
        End Get
        Set(ByVal value As Integer)
            m_iCameraID = value
        End Set
    End Property

    Private Sub SendSwitchCommand()
        Dim item As New Elvivex.LIB.ServerEventItem
        item.GetEvent = Elvivex.LIB.ServerEventItem.EventType.CameraSwitch
        item.iData1 = m_iServerID
        item.iData2 = m_iCameraID

        ' SendToUser is read through Length, so InitializeSystem must already have set it to a
        ' non-null value. A named user gives iData3 0 plus that name in strData1, and an empty one
        ' gives iData3 1.
        If Initialization.SendToUser.Length > 0 Then
            item.iData3 = 0
            item.strData1 = Initialization.SendToUser
        Else
            item.iData3 = 1
        End If

        Dim b() As Byte = Elvivex.LIB.VI.SetRequestHeaderObj(Elvivex.LIB.VITypes.ClientType.WEBCLIENT_RAWDATA, Elvivex.LIB.VITypes.CommandCodes.VIE_CMD_Send_Server_Event, _
            Initialization.User, Initialization.Password, 0, item)
        Elvivex.LIB.VI.SendRemoteRequest(Initialization.TransportServerIP, b, Initialization.TransportServerPort)
    End Sub
End Class
