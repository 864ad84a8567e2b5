''' <summary>
''' Holds process-wide settings in shared fields and loads them once through InitializeSystem. That
''' method reads the database connection string and server ID from one registry key, then reads the
''' user, transport server and joystick settings from JoystickConfig.xml with defaults, and finally
''' points the configuration source at the Monitor Station registry key. The Set properties update
''' their shared field and also write the value through VISetConfigureValue, so where it is stored
''' depends on the configuration mode last set. After InitializeSystem, that is the registry key,
''' not the XML file. Assigning the public fields directly changes a value without storing it.
''' </summary>
Public Class Initialization

    Public Shared WriteOnly Property SetUser() As String
        Set(ByVal Value As String)
            User = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("UserID", Value)
        End Set
    End Property

    Public Shared WriteOnly Property SetPassword() As String
        Set(ByVal Value As String)
            Password = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("Password", Value)
        End Set
    End Property

    Public Shared WriteOnly Property SetTransportServerIP() As String
        Set(ByVal Value As String)
            TransportServerIP = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("TransportServerIP", Value)
        End Set
    End Property
    Public Shared WriteOnly Property SetTransportServerPort() As Integer
        Set(ByVal Value As Integer)
            TransportServerPort = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("TransportServerPort", Value.ToString())
        End Set
    End Property
    Public Shared WriteOnly Property SetSendToUser() As String
        Set(ByVal Value As String)
            SendToUser = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("SendToUser", Value)
        End Set
    End Property
    ''' <summary>
    ''' This setter's name differs from both the field it sets, JoystickDeadzone, and the
    ''' configuration key, Deadzone.
    ''' </summary>
    Public Shared WriteOnly Property Deadzone() As Integer
        Set(ByVal Value As Integer)
            JoystickDeadzone = Value
            Elvivex.LIB.VIConfig.VISetConfigureValue("Deadzone", Value.ToString())
        End Set
    End Property

    Public Shared Sub InitializeSystem()


        ' Set the connection string and server ID
        ' ----------------------------
        Elvivex.LIB.VIConfig.SetConfigMode(Elvivex.LIB.VIConfig.ConfigSource.Registry, "Software\ElviVex\IP Server Ent\", String.Empty)
        ' The connection string and server ID are read while the registry mode is active, before
        ' the switch to the XML file.
        Elvivex.LIB.SQLDB.glbConnectionString = Elvivex.LIB.VI.GetConnectionString("DataConnectionString", 10)
        GlobalServerID = CInt(Elvivex.LIB.VIConfig.VIGetConfigureValue("ServerID"))


        ' Get the settings from the main monitor station config file
        ' --------------------------------
        Elvivex.LIB.VIConfig.SetConfigMode(Elvivex.LIB.VIConfig.ConfigSource.XMLFile, "JoystickConfig.xml", "Configuration")

        Dim strVal As String

        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("UserID")
        ' A missing or empty UserID falls back to Administrator. Password below falls back to an
        ' empty string the same way.
        If strVal Is Nothing OrElse strVal.Length < 1 Then
            strVal = "Administrator"
        End If
        User = strVal

        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("Password")
        If strVal Is Nothing OrElse strVal.Length < 1 Then
            strVal = ""
        End If
        Password = strVal
        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("SendToUser")
        ' Only Nothing is replaced here, so a stored empty value stays empty, and
        ' SendSwitchCommand then sends iData3 1.
        If strVal Is Nothing Then
            strVal = String.Empty
        End If
        SendToUser = strVal

        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("TransportServerIP")
        If strVal Is Nothing OrElse strVal.Length < 1 Then
            strVal = String.Empty
        End If
        TransportServerIP = strVal

        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("TransportServerPort")
        If strVal Is Nothing OrElse strVal.Length < 1 Then
            strVal = "4011"
        End If
        ' Val reads the leading number and ignores trailing text, so 4011x gives 4011 and a
        ' non-numeric value gives 0. CInt then rounds the result, so 12.5 becomes 12.
        TransportServerPort = CInt(Val(strVal))

        strVal = Elvivex.LIB.VIConfig.VIGetConfigureValue("Deadzone")
        If strVal Is Nothing OrElse strVal.Length < 1 Then
            strVal = "4000"
        End If
        JoystickDeadzone = CInt(Val(strVal))


        ' Set the reg back
        Elvivex.LIB.VIConfig.SetConfigMode(Elvivex.LIB.VIConfig.ConfigSource.Registry, "Software\ElviVex\Monitor Station\", String.Empty)


    End Sub

    ''' <summary>
    ''' Read by other classes such as CameraSelectedInfo. The strings hold Nothing and the integers
    ''' hold 0 until InitializeSystem runs.
    ''' </summary>
    Public Shared GlobalServerID As Integer
    Public Shared User As String
    Public Shared Password As String
    Public Shared SendToUser As String
    Public Shared TransportServerIP As String
    Public Shared TransportServerPort As Integer
    Public Shared JoystickDeadzone As Integer
End Class
