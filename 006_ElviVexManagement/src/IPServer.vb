''' <summary>
''' Holds the settings of one server record and moves them between the database and the program.
''' LoadData(id) and CreateNew fill the protected fields from a result row, the LoadData overload
''' fills them from values the caller supplies, and AutoUpdate writes them back through a stored
''' procedure. The camera list is loaded lazily on first read of IPCameras and cached until
''' LoadData(id) clears it. Saving and camera loading need a positive ServerID. Camera loading also
''' uses the ConnectionString property, while LoadData, CreateNew and AutoUpdate pass an empty
''' connection string to the DB helper.
''' </summary>
Public Class IPServer
    Protected m_ServerID As Integer
    Protected m_ServerName As String = String.Empty
    Protected m_IPAddress As String = String.Empty
    Protected m_DefaultPort As Integer
    Protected m_CommandPort As Integer
    Protected m_MaxConnections As Integer
    Protected m_LocalDataPath As String = String.Empty
    Protected m_RemoteDataPath As String = String.Empty
    Protected m_FileSize As Integer
    Protected m_IPCameras As IPCameras
    Protected m_ReservedDiskSpace As Integer
    Protected m_Password As String = String.Empty
    Protected m_Active As Boolean = True

    Protected m_ConnectionString As String = String.Empty
    Protected m_DBIPAddress As String = String.Empty

    Protected m_ExternalIP As String = String.Empty
    Protected m_WebPath As String = String.Empty

    ''' <summary>
    ''' Setting the connection string also recomputes m_DBIPAddress from it, so the two fields stay
    ''' in step as long as the string is only changed through this setter.
    ''' </summary>
    Public Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
        Set(ByVal value As String)
            m_ConnectionString = value
            m_DBIPAddress = GetGBIPName(m_ConnectionString)
        End Set
    End Property

    Public ReadOnly Property Identity() As String
        Get
            If Len(m_IPAddress) > 0 Then
                Return m_IPAddress + "_" + m_ServerID.ToString
            Else
                Return m_ServerID.ToString
            End If
        End Get
    End Property

    ''' <summary>
    ''' Read-only access to the same field that ServerName reads and writes.
    ''' </summary>
    Public ReadOnly Property Server_Name() As String
        Get
            Return m_ServerName
        End Get
    End Property

    Public Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property

    Public Property ServerName() As String
        Get
            Return m_ServerName
        End Get
        Set(ByVal Value As String)
            m_ServerName = Value
        End Set
    End Property

    Public Overridable Property IPAddress() As String
        Get
            Return m_IPAddress
        End Get
        Set(ByVal Value As String)
            m_IPAddress = Value
        End Set
    End Property

    Public Property DefaultPort() As Integer
        Get
            Return m_DefaultPort
        End Get
        Set(ByVal Value As Integer)
            m_DefaultPort = Value
        End Set
    End Property

    Public Property CommandPort() As Integer
        Get
            Return m_CommandPort
        End Get
        Set(ByVal Value As Integer)
            m_CommandPort = Value
        End Set
    End Property

    Public Property MaxConnections() As Integer
        Get
            Return m_MaxConnections
        End Get
        Set(ByVal Value As Integer)
            m_MaxConnections = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored path with at most one trailing backslash removed. For example,
    ''' "D:\Video\" becomes "D:\Video", and "D:\Video\\" becomes "D:\Video\". The setter stores the
    ''' value untouched, so AutoUpdate saves the raw form.
    ''' </summary>
    Public Property LocalDataPath() As String
        Get
            Dim path As String = ""
            Try
                ' In VB a Nothing string compares equal to "", so an unset path also returns ""
                ' here.
                If m_LocalDataPath = "" Then
                    Return path
                End If

                If m_LocalDataPath.LastIndexOf("\") = m_LocalDataPath.Length - 1 Then
                    path = m_LocalDataPath.Substring(0, m_LocalDataPath.Length - 1)
                Else
                    path = m_LocalDataPath
                End If
            Catch ex As Exception
                path = ""
            End Try
            Return path
        End Get
        Set(ByVal Value As String)
            m_LocalDataPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Same trimming as LocalDataPath. For example, "\\host\share\" is returned as "\\host\share",
    ''' and the raw value is still what gets saved.
    ''' </summary>
    Public Property RemoteDataPath() As String
        Get
            Dim path As String = ""
            Try
                If m_RemoteDataPath = "" Then
                    Return path
                End If

                If m_RemoteDataPath.LastIndexOf("\") = m_RemoteDataPath.Length - 1 Then
                    path = m_RemoteDataPath.Substring(0, m_RemoteDataPath.Length - 1)
                Else
                    path = m_RemoteDataPath
                End If
            Catch ex As Exception
                path = ""
            End Try
            Return path
        End Get
        Set(ByVal Value As String)
            m_RemoteDataPath = Value
        End Set
    End Property

    Public Property FileSize() As Integer
        Get
            Return m_FileSize
        End Get
        Set(ByVal Value As Integer)
            m_FileSize = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads the camera list once and then serves the cached collection. With no cache and a
    ''' ServerID of 0 or less, it returns Nothing. If the reader comes back Nothing, it also returns
    ''' Nothing and leaves the cache empty, so the next read queries again.
    ''' </summary>
    Public ReadOnly Property IPCameras() As IPCameras
        Get
            If Not m_IPCameras Is Nothing Then
                Return m_IPCameras
            End If

            If m_IPCameras Is Nothing And m_ServerID > 0 Then

                Dim ds As SqlClient.SqlDataReader
                Dim ss As String
                Dim ipcamera As IPCamera
                ' The ID is appended to the procedure call text. The query runs against
                ' m_ConnectionString, so ConnectionString should be set before this property is
                ' read.
                ss = "usp_IPServerCamera_Get1 " & m_ServerID
                ds = DB.VIExecuteReader(ss, m_ConnectionString)
                If Not ds Is Nothing Then
                    m_IPCameras = New IPCameras
                    While ds.Read()
                        ipcamera = New IPCamera
                        ' A row is added only when the camera's LoadData returns True. Rows it
                        ' rejects are skipped, and the rest of the list is still built.
                        If ipcamera.LoadData(
                            m_ServerID,
                            ds("CameraID"),
                            ds("CameraNumber"),
                            Format(ds("UserName"), ""),
                            Format(ds("Password"), ""),
                            Format(ds("IPAddress"), ""),
                            ds("FrameRate"),
                            ds("RecordFrameRate"),
                            Format(ds("CameraName"), ""),
                            ds("ShowDateClock"),
                            ds("ShowText"),
                            ds("RecordEverySeconds"),
                            ds("MaxAllocatedSpace"),
                            ds("Active"),
                            ds("RecordType"),
                            ds("TypeID"),
                            Format(ds("Datapath"), ""),
                            Format(ds("URLPattern"), ""),
                            ds("SampleInterval"),
                            ds("PercentImageArea"),
                            ds("Sensitivity"),
                            ds("SquareSize"),
                            ds("PostMotionCount"),
                            ds("PreMotionSeconds"),
                            ds("HTTPPort"),
                            ds("FTPPort"),
                            ds("Resolution"),
                            ds("Quality"),
                            Format(ds("LocalDataPath"), ""),
                            Format(ds("RemoteDataPath"), ""),
                            ds("FileSize"),
                            ds("FileFormat"),
                            ds("RecordingQuality")) Then
                            m_IPCameras.Add(ipcamera)
                        End If
                    End While
                    ' The reader is closed before returning, and the collection built above
                    ' becomes the cache that later reads return.
                    ds.Close()
                    ds = Nothing
                    Return m_IPCameras
                End If
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Never reports less than 5. For example, a stored 2 reads as 5 and a stored 20 reads as 20.
    ''' AutoUpdate and the load methods work on the raw field, so a stored value below 5 is saved as
    ''' is.
    ''' </summary>
    Public Property ReservedDiskSpace() As Integer
        Get
            Return Math.Max(m_ReservedDiskSpace, 5)
        End Get
        Set(ByVal Value As Integer)
            m_ReservedDiskSpace = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property

    Public Property Active() As Boolean
        Get
            Return m_Active
        End Get
        Set(ByVal Value As Boolean)
            m_Active = Value
        End Set
    End Property

    Public Property ExternalIP() As String
        Get
            Return m_ExternalIP
        End Get
        Set(ByVal Value As String)
            m_ExternalIP = Value
        End Set
    End Property

    Public Property WebPath() As String
        Get
            Return m_WebPath
        End Get
        Set(ByVal Value As String)
            m_WebPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes every field except the camera list back through a stored procedure, in a fixed
    ''' argument order that must match the procedure's parameters. It does nothing and returns False
    ''' for a ServerID of 0 or less. Otherwise it returns whatever VIExecuteSQL returns.
    ''' </summary>
    Public Overridable Function AutoUpdate() As Boolean
        If m_ServerID > 0 Then
            Dim s As String = "usp_IPServer_Update "
            s += m_ServerID & ",'"
            ' Text fields go through CheckSingleQuote and are wrapped in single quotes. Numeric
            ' fields are appended bare.
            s += CheckSingleQuote(m_ServerName) & "','"
            s += CheckSingleQuote(m_IPAddress) & "',"
            s += m_DefaultPort & ","
            s += m_CommandPort & ","
            s += m_MaxConnections & ",'"
            s += CheckSingleQuote(m_LocalDataPath) & "','"
            s += CheckSingleQuote(m_RemoteDataPath) & "',"
            s += m_FileSize & ","
            s += m_ReservedDiskSpace & ",'"
            s += CheckSingleQuote(m_Password) & "','"
            s += CheckSingleQuote(m_ExternalIP) & "','"
            s += CheckSingleQuote(m_WebPath) & "',"
            ' In VB, CInt(True) is -1 and CInt(False) is 0, so the active flag is sent as -1 or 0.
            s &= CInt(m_Active)

            Return DB.VIExecuteSQL(s, CommandType.Text, "")
        End If
        Return False
    End Function

    ''' <summary>
    ''' Replaces all fields with the row whose ServerID matches, and returns True only when such a
    ''' row was read. An ID of 0 or less, a Nothing reader or no matching row all return False. In
    ''' the no-row cases the current fields are kept.
    ''' </summary>
    Public Function LoadData(ByVal lServerID As Integer) As Boolean
        Dim result As Boolean = False
        If lServerID > 0 Then
            Dim ds As SqlClient.SqlDataReader
            Dim ss As String

            ss = "select * from IP_Servers where ServerID=" & lServerID

            ds = DB.VIExecuteReader(ss, "")
            If Not ds Is Nothing Then
                If ds.Read Then
                    m_ServerID = ds("ServerID")
                    m_ServerName = Format(ds("ServerName"), "")
                    m_IPAddress = Format(ds("IPAddress"), "")
                    m_DefaultPort = ds("DefaultPort")
                    m_CommandPort = ds("CommandPort")
                    m_MaxConnections = ds("MaxConnections")
                    m_LocalDataPath = Format(ds("LocalDataPath"), "")
                    m_RemoteDataPath = Format(ds("RemoteDataPath"), "")
                    m_FileSize = ds("FileSize")
                    m_ReservedDiskSpace = ds("ReservedDiskSpace")
                    m_Password = Format(ds("Password"), "")
                    m_Active = ds("Active")

                    ' If the column is missing from the result or its value can't be formatted,
                    ' the field falls back to empty rather than failing the whole load. The value
                    ' is trimmed on success.
                    Try
                        m_ExternalIP = Format(ds("ExternalIP"), "")
                        m_ExternalIP = m_ExternalIP.Trim
                    Catch ex As Exception
                        m_ExternalIP = ""
                    End Try

                    Try
                        m_WebPath = Format(ds("WebPath"), "")
                        m_WebPath = m_WebPath.Trim
                    Catch ex As Exception
                        m_WebPath = ""
                    End Try

                    ' Clears the cached camera list so the next IPCameras read queries again for
                    ' the newly loaded server.
                    m_IPCameras = Nothing
                    result = True
                End If
                ' The reader is closed whether or not a row was read.
                ds.Close()
                ds = Nothing
            End If
        End If
        Return result
    End Function

    ''' <summary>
    ''' Fills the fields from arguments without touching the database. It rejects an ID of 0 or
    ''' less, and in that case the Boolean result of Return Nothing is False and no field changes.
    ''' The cached camera list is not cleared here.
    ''' </summary>
    Public Function LoadData(
                            ByVal lServerID As Integer,
                            ByVal lServerName As String,
                            ByVal lIPAddress As String,
                            ByVal lDefaultPort As Integer,
                            ByVal lCommandPort As Integer,
                            ByVal lMaxConnections As Integer,
                            ByVal lLocalDataPath As String,
                            ByVal lRemoteDataPath As String,
                            ByVal lFileSize As Integer,
                            ByVal lReservedDiskSpace As Integer,
                            ByVal lPassword As String,
                            Optional ByVal bActive As Boolean = True,
                            Optional ByVal lExternalIp As String = "",
                            Optional ByVal lWebPath As String = "") As Boolean


        If lServerID > 0 Then
            m_ServerID = lServerID
            m_ServerName = lServerName
            m_IPAddress = lIPAddress
            m_DefaultPort = lDefaultPort
            m_CommandPort = lCommandPort
            m_MaxConnections = lMaxConnections
            m_LocalDataPath = lLocalDataPath
            m_RemoteDataPath = lRemoteDataPath
            m_FileSize = lFileSize
            m_ReservedDiskSpace = lReservedDiskSpace
            m_Password = lPassword
            m_ExternalIP = lExternalIp
            m_WebPath = lWebPath
            m_Active = bActive
            Return True
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Inserts a record and then takes every field from the row the procedure returns, including
    ''' the new ServerID. It runs only while ServerID is 0, so an object that is already loaded or
    ''' saved can't insert a second time. Negative IDs are also skipped, and the method returns
    ''' False.
    ''' </summary>
    Public Function CreateNew() As Boolean
        Dim result As Boolean = False
        If m_ServerID = 0 Then
            Dim ss As String
            ' Only name, address and the two paths are sent. Ports, limits, password and the other
            ' values come back from the returned row, so any values set on the object beforehand
            ' are replaced.
            ss = "usp_IPServer_Insert '" & CheckSingleQuote(m_ServerName) & "','" & CheckSingleQuote(m_IPAddress) & "','" & CheckSingleQuote(m_LocalDataPath) & "','" & CheckSingleQuote(m_RemoteDataPath) & "'"

            Dim ds As SqlClient.SqlDataReader
            ds = DB.VIExecuteReader(ss, "")
            If Not ds Is Nothing Then
                If ds.Read Then
                    m_ServerID = ds("ServerID")
                    m_ServerName = Format(ds("ServerName"), "")
                    m_IPAddress = Format(ds("IPAddress"), "")
                    m_DefaultPort = ds("DefaultPort")
                    m_CommandPort = ds("CommandPort")
                    m_MaxConnections = ds("MaxConnections")
                    m_LocalDataPath = Format(ds("LocalDataPath"), "")
                    m_RemoteDataPath = Format(ds("RemoteDataPath"), "")
                    m_FileSize = ds("FileSize")
                    m_ReservedDiskSpace = ds("ReservedDiskSpace")
                    m_Password = Format(ds("Password"), "")
                    m_Active = ds("Active")

                    ' Same fallback to empty as in LoadData, but the values here are not trimmed.
                    Try
                        m_ExternalIP = Format(ds("ExternalIP"), "")
                    Catch ex As Exception
                        m_ExternalIP = ""
                    End Try

                    Try
                        m_WebPath = Format(ds("WebPath"), "")
                    Catch ex As Exception
                        m_WebPath = ""
                    End Try

                    result = True
                End If
                ds.Close()
                ds = Nothing
            End If
        End If
        Return result
    End Function

    Public Overrides Function ToString() As String
        Return m_ServerName & "(" & m_IPAddress & ")"
    End Function

    ''' <summary>
    ''' Splits the connection string and keeps only the server value it yields. The database, user
    ''' and password outputs are discarded.
    ''' </summary>
    Private Function GetGBIPName(ByVal connStr As String) As String
        Dim server As String = String.Empty
        Dim database As String = String.Empty
        Dim user As String = String.Empty
        Dim password As String = String.Empty
        SplitConnectionString(connStr, server, database, user, password)
        Return server
    End Function
End Class
