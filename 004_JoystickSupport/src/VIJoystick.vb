' Polls a DirectInput joystick on a background thread and turns how far the stick is pushed from a
' stored neutral position into pan, tilt and zoom command strings, raised through JoystickPTZCmd.
' The constructor opens the device, copies its identity, sets the dead zone and neutral position,
' and clears the stop flags. Activate acquires the device and starts DoWork, which loops while
' m_Go is True and calls CheckPTZMove on each reading. DeActivate and Close clear m_Go to end that
' loop, and Close also releases the thread, device and event. In continuous-move mode,
' m_NeedToStop records which directions were active, so a matching "...Stop" command is raised
' once when the stick returns inside the dead zone.
Imports System.Threading
Imports Microsoft.DirectX.DirectInput
Imports Elvivex

''' <summary>
''' Use Polling to connect joystick
''' </summary>
Public Class VIJoystick


    Private m_iCameraID As Integer
    ''' <summary>
    ''' When True, CheckPTZMove raises the "...Stop" commands as directions are released. The
    ''' constructor turns it on.
    ''' </summary>
    Private m_bContuousMove As Boolean

    ''' <summary>
    ''' Neutral readings for each axis. GetNeutralPosition writes them and CheckPTZMove subtracts
    ''' them from the raw state. Because they are public, callers can read or overwrite them.
    ''' </summary>
    Public m_RZ As Integer
    Public m_X As Integer
    Public m_Y As Integer
    Public m_Z As Integer

    ''' <summary>
    ''' All four are written together by the DeadZone setter. X and Y bound pan and tilt, and
    ''' m_RzDeadZone bounds zoom whether the zoom value comes from Z or Rz.
    ''' </summary>
    Private m_xDeadZone As Integer
    Private m_yDeadZone As Integer
    Private m_zDeadZone As Integer
    Private m_RzDeadZone As Integer

    Private m_DeadZone As Integer
    Private m_Guid As Guid
    Private m_strName As String

    Private m_joystick As Device
    Private m_JoystickInstance As DeviceInstance

    Private m_jState As JoystickState
    Private m_bBtnState() As Byte

    Private m_Poll As Threading.Thread
    Private m_Go As Boolean = False
    Private m_j_AREvnt As Threading.AutoResetEvent


    Private m_ptzLastSpeed As Integer

    Private m_ptzCmd As String = String.Empty
    Private m_ptzZCmd As String
    Private m_PTZCmdTimer As DateTime = Now

    Private m_ptzActionInterval As Integer

    Event JoystickPTZCmd(ByVal sender As Object, ByVal e As JoystickMoveEventArgs)
    Event JoystickMove(ByVal sender As Object, ByVal e As JoystickMoveEventArgs)
    ''' <summary>
    ''' Holds one Boolean for each of six directions. A key becomes True while its direction is
    ''' deflected and goes back to False when its stop command is raised.
    ''' </summary>
    Private m_NeedToStop As New Hashtable

    Public Delegate Sub JoystickButtonHandler(ByVal sender As Object, ByVal buttonIdx As Integer)
    Public Delegate Sub JoystickMoveHandler(ByVal sender As Object, ByVal e As JoystickMoveEventArgs)

#Region "Properties"

    Public Property IsPTZContinuousMove() As Boolean
        Get
            Return Me.m_bContuousMove
        End Get
        Set(ByVal value As Boolean)
            Me.m_bContuousMove = value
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


    Public Property PTZActionInterval() As Integer
        Get
            Return m_ptzActionInterval
        End Get
        Set(ByVal value As Integer)
            m_ptzActionInterval = value
        End Set
    End Property

    Public Property DeadZone() As Integer
        Get
            Return m_DeadZone
        End Get
        Set(ByVal value As Integer)
            ' One value sets every axis, so per-axis dead zones cannot differ after this setter
            ' runs.
            Me.m_DeadZone = value
            Me.m_xDeadZone = value
            Me.m_yDeadZone = value
            Me.m_zDeadZone = value
            Me.m_RzDeadZone = value
        End Set
    End Property

    ''' <summary>
    ''' Unique identifier for the device instance.
    ''' </summary>
    Public ReadOnly Property Guid() As Guid
        Get
            Return Me.m_Guid
        End Get
    End Property
    ''' <summary>
    ''' User-defined name for this instance
    ''' </summary>
    Public ReadOnly Property Name() As String
        Get
            Return Me.m_strName
        End Get
    End Property

    ''' <summary>
    ''' Unique identifier for the product this instance is based on.
    ''' </summary>

    Public ReadOnly Property ProductGuid() As Guid
        Get
            Return m_JoystickInstance.ProductGuid
        End Get
    End Property
    ''' <summary>
    ''' Name of the product this instance is based on
    ''' </summary>
    Public ReadOnly Property ProductName() As String
        Get
            Return m_JoystickInstance.ProductName
        End Get
    End Property
    ''' <summary>
    ''' How many axes this joystick has
    ''' </summary>
    Public ReadOnly Property NumberOfAxes() As Integer
        Get
            ' Calculate the total number of axes, absolute and relative.
            Return Me.m_joystick.GetObjects(DeviceObjectTypeFlags.Axis).Count
        End Get
    End Property

    ''' <summary>
    ''' How many buttons they have on the device
    ''' </summary>
    Public ReadOnly Property NumberOfButtons() As Integer
        Get
            Return Me.m_joystick.GetObjects(DeviceObjectTypeFlags.Button).Count
        End Get
    End Property

    Property Go() As Boolean
        Get
            Return Me.m_Go
        End Get
        Set(ByVal value As Boolean)
            Me.m_Go = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Neutral positions come from the device's reported range, so the Device must exist before
    ''' GetNeutralPosition runs.
    ''' </summary>
    Public Sub New(ByVal JoystickInstance As DeviceInstance)

        Me.m_JoystickInstance = JoystickInstance
        Me.m_joystick = New Device(Me.m_JoystickInstance.InstanceGuid)
        Me.m_Guid = Me.m_JoystickInstance.InstanceGuid
        Me.m_strName = Me.m_JoystickInstance.InstanceName
        Me.m_bContuousMove = True
        Me.DeadZone = Initialization.JoystickDeadzone
        Me.m_ptzActionInterval = 10
        'set up neutral position for X,Y,RZ,Z control dimension/axiss
        GetNeutralPosition()
        'set up move type
        m_NeedToStop("xRight") = False
        m_NeedToStop("xLeft") = False
        m_NeedToStop("yUp") = False
        m_NeedToStop("yDown") = False
        m_NeedToStop("zIn") = False
        m_NeedToStop("zOut") = False
    End Sub

    ''' <summary>
    ''' Registers the reset event with the device and acquires it, then makes sure a poll thread is
    ''' running. The method always returns True; failures show up as exceptions from the DirectInput
    ''' calls.
    ''' </summary>
    Public Function Activate() As Boolean
        If m_j_AREvnt Is Nothing Then
            m_j_AREvnt = New Threading.AutoResetEvent(False)
        End If
        Me.m_joystick.SetEventNotification(Me.m_j_AREvnt)
        Me.m_joystick.Acquire()
        Me.m_PTZCmdTimer = Now

        Me.m_Go = True
        ' A new thread starts only when none exists or the last one has ended. If Activate follows
        ' DeActivate while the old thread is still sleeping, setting m_Go back to True lets that
        ' thread carry on, instead of a second one starting.
        If (m_Poll Is Nothing) OrElse (Not m_Poll.IsAlive) Then
            Me.m_Poll = New Threading.Thread(AddressOf DoWork)
            Me.m_Poll.Start()
        End If

        Return True
    End Function

    ''' <summary>
    ''' Example: if the range reported for object id 2 is 0 to 1000, every axis gets a neutral value
    ''' of (1000 - 0) \ 2 = 500. X, Y, Z and Rz all take that single value.
    ''' </summary>
    Public Sub GetNeutralPosition()
        Dim s As DeviceProperties = Me.m_joystick.Properties
        Dim max As Integer = s.GetRange(ParameterHow.ById, 2).Max
        Dim min As Integer = s.GetRange(ParameterHow.ById, 2).Min
        Me.m_X = (max - min) \ 2
        Me.m_Y = Me.m_X
        Me.m_Z = Me.m_X
        Me.m_RZ = Me.m_X
    End Sub
    Public Sub DeActivate()
        Me.m_Go = False
        Me.m_joystick.Unacquire()
    End Sub

    ''' <summary>
    ''' The user can change device settings in the panel, so the neutral values are read again
    ''' afterwards.
    ''' </summary>
    Public Sub RunControlPanel()
        Me.m_joystick.RunControlPanel()
        GetNeutralPosition()
    End Sub



    ''' <summary>
    ''' m_Go is cleared first so the loop stops, then the thread is aborted before the device is
    ''' disposed, so no poll reads a disposed device. Each field is set to Nothing, so a second
    ''' Close does nothing.
    ''' </summary>
    Public Sub Close()
        Me.m_Go = False
        If (Not Me.m_Poll Is Nothing) Then
            Me.m_Poll.Abort()
            Me.m_Poll = Nothing
        End If

        If (Not Me.m_joystick Is Nothing) Then
            Me.m_joystick.Unacquire()
            Me.m_joystick.Dispose()
            Me.m_joystick = Nothing
        End If

        If (Not Me.m_j_AREvnt Is Nothing) Then
            Me.m_j_AREvnt.Close()
            Me.m_j_AREvnt = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Any exception leaves the loop silently. Finally clears m_Go, so the thread's IsAlive turns
    ''' False and a later Activate starts a new thread.
    ''' </summary>
    Private Sub DoWork()
#If DEBUG Then
        System.Threading.Thread.CurrentThread().Name = "VIJoystick.DoWork"
#End If
        Try
            Do While Me.m_Go

                Dim jState As JoystickState = Me.m_joystick.CurrentJoystickState()
                CheckPTZMove(jState)
                CheckButtonEvent(jState)

                ' Reads about five times a second. A stick held off neutral raises its move
                ' command again on every pass, not just once.
                Threading.Thread.Sleep(200)
            Loop
        Catch ex As Exception
        Finally
            Me.m_Go = False
        End Try
    End Sub

    Private Sub CheckMoveEvent(ByVal jState As JoystickState)
        If (Not Me.m_jState.X = jState.X) Or (Not Me.m_jState.Y = jState.Y) Or (Not Me.m_jState.Rz = jState.Rz) Then
            Dim args As New JoystickMoveEventArgs
            args.x = jState.X
            args.y = jState.Y
            args.z = jState.Z
            args.rz = jState.Rz
            RaiseEvent JoystickMove(Me, args)
        End If

        Me.m_jState = jState
    End Sub

    ''' <summary>
    ''' Example: neutral 500, dead zone 100, X = 650 and Y = 300. Then xNow = 150 &gt; 100 means
    ''' right, and yNow = -200 &lt; -100 means up, so cmd = "cmdRightUp". One args instance is
    ''' reused for every event in a pass, with only ptzAction changed between raises.
    ''' </summary>
    Private Sub CheckPTZMove(ByVal jState As JoystickState)
        Dim xNow As Integer = jState.X - Me.m_X
        Dim yNow As Integer = jState.Y - Me.m_Y
        Dim zNow As Integer
        Dim cmd As String = String.Empty
        Dim args As New JoystickMoveEventArgs With {.x = jState.X, .y = jState.Y, .z = jState.Z, .rz = jState.Rz}

        ' When Rz reads 0 and Z is positive, zoom follows Z; otherwise it follows Rz. Both are
        ' measured from their own neutral value but share m_RzDeadZone.
        If (jState.Rz = 0) And (jState.Z > 0) Then
            zNow = jState.Z - Me.m_Z
        Else
            zNow = jState.Rz - Me.m_RZ
        End If

        Dim bXLt As Boolean
        Dim bXRt As Boolean
        Dim bXNeutral As Boolean

        Dim bYUp As Boolean
        Dim bYDn As Boolean
        Dim bYNeutral As Boolean

        Dim bZoomIn As Boolean
        Dim bZoomOut As Boolean
        Dim bZoomNeutral As Boolean

        If (xNow > m_xDeadZone) Then
            bXRt = True
        End If
        If (xNow < 0 - m_xDeadZone) Then
            bXLt = True
        End If
        If (Not bXRt And Not bXLt) Then
            bXNeutral = True
        End If

        ' A larger Y reading counts as down and a smaller one as up.
        If (yNow > m_yDeadZone) Then
            bYDn = True
        End If
        If (yNow < 0 - m_yDeadZone) Then
            bYUp = True
        End If
        If (Not bYDn And Not bYUp) Then
            bYNeutral = True
        End If

        If (zNow > m_RzDeadZone) Then
            bZoomIn = True
        End If
        If (zNow < 0 - m_RzDeadZone) Then
            bZoomOut = True
        End If
        If (Not bZoomIn And Not bZoomOut) Then
            bZoomNeutral = True
        End If


        ' Each check pairs a different combination of X and Y directions, so at most one assigns
        ' cmd. With both axes neutral, cmd stays empty.
        If (bXRt And bYUp) Then
            cmd = "cmdRightUp"
        End If
        If (bXRt And bYDn) Then
            cmd = "cmdDownRight"
        End If
        If (bXRt And (Not bYDn) And (Not bYUp)) Then
            cmd = "cmdPanRight"
        End If
        If (bXLt And bYUp) Then
            cmd = "cmdLeftUp"
        End If
        If (bXLt And bYDn) Then
            cmd = "cmdDownLeft"
        End If
        If (bXLt And (Not bYDn) And (Not bYUp)) Then
            cmd = "cmdPanLeft"
        End If
        If (bYUp) And (Not bXLt) And (Not bXRt) Then
            cmd = "cmdTiltUp"
        End If
        If (bYDn) And (Not bXLt) And (Not bXRt) Then
            cmd = "cmdTiltDown"
        End If

        ' Flags are set whether or not continuous mode is on. Only the stop logic below clears
        ' them.
        If bXLt Then
            m_NeedToStop("xLeft") = True
        End If
        If bXRt Then
            m_NeedToStop("xRight") = True
        End If
        If bYDn Then
            m_NeedToStop("yDown") = True
        End If
        If bYUp Then
            m_NeedToStop("yUp") = True
        End If
        If bZoomIn Then
            m_NeedToStop("zIn") = True
        End If
        If bZoomOut Then
            m_NeedToStop("zOut") = True
        End If
        ' Zoom is raised on every pass while deflected, before any stop command and in either
        ' mode. Only one of in or out can be true.
        If bZoomIn Then
            m_ptzZCmd = "cmdZoomIn"
            args.ptzAction = "cmdZoomIn"
            RaiseEvent JoystickPTZCmd(Me, args)
        ElseIf bZoomOut Then
            m_ptzZCmd = "cmdZoomOut"
            args.ptzAction = "cmdZoomOut"
            RaiseEvent JoystickPTZCmd(Me, args)
        End If

        ' Example: moving straight from right to left within one poll sets xLeft, finds xRight
        ' still True while bXRt is False, and so raises "cmdPanRightStop" here. "cmdPanLeft"
        ' follows below, so a stop always comes before the new direction.
        If Me.m_bContuousMove Then
            If (Not bXLt) And m_NeedToStop("xLeft") = True Then
                m_ptzCmd = "cmdPanLeftStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("xLeft") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
            If (Not bXRt) And m_NeedToStop("xRight") = True Then
                m_ptzCmd = "cmdPanRightStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("xRight") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
            If (Not bYDn) And m_NeedToStop("yDown") = True Then
                m_ptzCmd = "cmdTiltDownStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("yDown") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
            If (Not bYUp) And m_NeedToStop("yUp") = True Then
                m_ptzCmd = "cmdTiltUpStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("yUp") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
            If (Not bZoomIn) And m_NeedToStop("zIn") = True Then
                m_ptzCmd = "cmdZoomInStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("zIn") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
            If (Not bZoomOut) And m_NeedToStop("zOut") = True Then
                m_ptzCmd = "cmdZoomOutStop"
                m_PTZCmdTimer = Now
                args.ptzAction = m_ptzCmd
                m_NeedToStop("zOut") = False
                RaiseEvent JoystickPTZCmd(Me, args)
            End If
        End If
        ' Any non-empty command name passes this check. The move command is raised last, after any
        ' stops from the same reading.
        If cmd.Length > 3 Then
            m_ptzCmd = cmd
            m_PTZCmdTimer = Now
            args.ptzAction = m_ptzCmd
            RaiseEvent JoystickPTZCmd(Me, args)
        End If
    End Sub

    Private Sub CheckButtonEvent(ByVal jState As JoystickState)

    End Sub


End Class
