Imports Elvivex
Imports Microsoft.DirectX.DirectInput

Public Class VIJoystickManager


    ''' <summary>
    ''' Filled only by GetAllAttachedJoysticks. Until that method runs, EnumerateJoysticks returns 0
    ''' and the lookups return Nothing.
    ''' </summary>
    Private m_Devices As DeviceList

    ''' <summary>
    ''' Emun all foind joysticks, return total number.
    ''' </summary>
    Public Function EnumerateJoysticks() As Integer
        If (Me.m_Devices Is Nothing) Then
            Return 0
        End If
        Return Me.m_Devices.Count
    End Function


    ''' <summary>
    ''' Get all avalibe joysticks
    ''' </summary>
    Public Function GetAllAttachedJoysticks() As ArrayList

        Dim listAllJoystick As New ArrayList
        ' The device list is re-read on every call, so the count and the GUID lookup reflect the
        ' devices attached at the time of the latest call.
        Me.m_Devices = Manager.GetDevices(DeviceType.Joystick, EnumDevicesFlags.AttachedOnly)
        If (Me.m_Devices Is Nothing) Then
            Return listAllJoystick
        End If

        Dim icount As Integer = 0
        ' Loop through the joysticks and add each one to the list.
        Dim joy As VIJoystick
        Dim di As DeviceInstance
        For Each di In Me.m_Devices

            ' Found a joystick.
            joy = New VIJoystick(di)
            listAllJoystick.Add(joy)

            icount = icount + 1
        Next

        ' Return the list of found joysticks
        Return listAllJoystick

    End Function


    ''' <summary>
    ''' Get joystick by index
    ''' </summary>
    Public Function GetJoystick(iIndex As Integer) As VIJoystick
        If (Me.m_Devices Is Nothing) Then
            Return Nothing
        End If

        If (Me.m_Devices.Count >= iIndex) Then
            Return Nothing
        End If

        Return Nothing

    End Function


    ''' <summary>
    ''' Get joystick by instance GUID
    ''' </summary>
    Public Function GetJoystickByGuid(guidIn As Guid) As VIJoystick

        If (Me.m_Devices Is Nothing) Then
            Return Nothing
        End If
        Dim di As DeviceInstance
        For Each di In Me.m_Devices
            If (di.InstanceGuid = guidIn) Then
                ' Each match builds a new VIJoystick, which opens its own Device, so it is a
                ' different object from the one GetAllAttachedJoysticks returned.
                Return New VIJoystick(di)
            End If
        Next

        Return Nothing

    End Function

End Class
