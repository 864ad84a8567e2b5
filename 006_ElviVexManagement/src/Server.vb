''' <summary>
''' Holds one video server's settings and the devices attached to it, reading and writing them
''' through stored procedures run by DB.VIExecuteReader and DB.VIExecuteSQL. Load, Add or LoadData
''' fill the scalar fields first. The camera list, model, digital inputs and outputs and TV-out list
''' are then read lazily on first access or on a reset, each query keyed by m_ServerID. Update, Add
''' and AutoUpdate send the same sp_Server_Setup argument list, and Load, Update, Add and LoadData
''' each derive the offsite data path from DataPath by appending the _COS suffix. A separate table,
''' m_UIOptions, maps each click action (ActionType) to a task (TaskType) and is kept in a registry
''' value as a pipe-separated list.
''' </summary>
Public Class Server
    ''' <summary>
    ''' Values are what a click action triggers; they are stored in m_UIOptions, and
    ''' RestoreDefaultTaskValue picks ZoomIn, SingleCameraImage and MovePTZCamera as the defaults.
    ''' </summary>
    Public Enum TaskType
        None = 0
        CameraTVOut = 1
        SingleCameraImage = 2
        ZoomIn = 3
        MovePTZCamera = 4
        SaveImageToDisk = 5
        PTZControl_CameraTVOut = 6
        SwitchToLargeDisplay = 7
        ShowRecordedVideo = 8
    End Enum

    ''' <summary>
    ''' These numbers are the keys of m_UIOptions and also the positions 0 to 3 in the
    ''' pipe-separated registry string that SaveTasks writes.
    ''' </summary>
    Public Enum ActionType
        LeftClickImage = 0 'left click on a single camera image
        RightClickImage = 1
        PTZLeftClick = 2
        PTZRightClick = 3
    End Enum

    Protected sql As String
    Protected m_ServerID As Integer
    Protected m_ServerName As String
    ''' <summary>
    ''' Update, Add and LoadData assign a Boolean here, which stores -1 for True; AutoUpdate treats
    ''' any nonzero value as active and sends 1.
    ''' </summary>
    Protected m_Active As Short
    Protected m_Location As New Location
    Protected m_IPAddress As String
    ''' <summary>
    ''' Update, LoadData and AutoUpdate fall back to m_IPAddress when this is empty; RemotePath
    ''' builds its UNC share name from it.
    ''' </summary>
    Protected m_DataIPAddress As String = String.Empty
    Protected m_Loaded As Boolean
    ''' <summary>
    ''' Set to DB.ex by Load, Update, Add and AutoUpdate when their database call fails; a later
    ''' successful call leaves the old exception in place.
    ''' </summary>
    Protected m_Ex As Exception
    Protected m_MaxConnections As Short
    Protected m_AutoRecordStart As Short
    Protected m_FileSize As Short
    Protected m_DataPath As String
    ''' <summary>
    ''' Derived from m_DataPath whenever it is set by Load, Update, Add or LoadData: one trailing
    ''' backslash is dropped and the _COS suffix appended.
    ''' </summary>
    Protected m_DataPathOffsite As String
    Protected m_OffsiteFrameRate As Integer = 2

    'new Macrovision tape protection scheme
    Private Const COSext = "_COS"

    Protected m_RemoteDataPath As String
    Protected m_DefaultPort As Integer ' default port for this server to be used with all the cameras
    ''' <summary>
    ''' Stays Nothing until the Cameras getter first reads the database, and AvailableFrameRate
    ''' reads this field directly.
    ''' </summary>
    Protected m_Cameras As Cameras
    ''' <summary>
    ''' Filled lazily by the Model getter; AvailableFrameRate reads it directly, so Model must be
    ''' read before that call.
    ''' </summary>
    Protected m_model As Model
    Protected m_Model240 As Model '"period of time"
    Protected m_AutoRemoteMode As Boolean
    ''' <summary>
    ''' Nothing until LoadDI or LoadDO runs; DIn, DOut and TotalControlNumber read these lists.
    ''' </summary>
    Public m_DIs As ArrayList
    Public m_DOs As ArrayList
    ''' <summary>
    ''' Setting ConnectionString also refreshes m_DBIPAddress, which feeds Identity.
    ''' </summary>
    Protected m_ConnectionString As String = String.Empty
    Protected m_DBIPAddress As String = String.Empty

    'Also used as hardware signal to turn on/off TV signal
    Protected m_IsNTSC As Boolean
    Protected m_ExternalIP As String
    Protected m_WebPath As String

    ''' <summary>
    ''' Name of the registry value that holds the click-to-task table.
    ''' </summary>
    Public Const TASK_OPTIONS As String = "TaskOptions"
    Private m_TVOUTList As ArrayList
    ''' <summary>
    ''' Keys are ActionType numbers and values are task numbers, either TaskType values from the
    ''' defaults or Doubles parsed by Val; Nothing until GetTaskValue first runs.
    ''' </summary>
    Private m_UIOptions As Hashtable

    Public Property TVOUTList() As ArrayList
        Get
            Return m_TVOUTList
        End Get
        Set(ByVal Value As ArrayList)
            m_TVOUTList = Value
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

    'web server path, by default is "/www_vi/"
    Public Property WebPath() As String
        Get
            Return m_WebPath
        End Get
        Set(ByVal Value As String)
            m_WebPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the digital output list from scratch on every call; if the reader is Nothing the
    ''' list is left empty rather than Nothing, so DOut will not reload it on its own.
    ''' </summary>
    Sub LoadDO()
        If m_DOs IsNot Nothing Then
            m_DOs.Clear()
            m_DOs = Nothing
        End If
        m_DOs = New ArrayList
        Dim sdr As SqlClient.SqlDataReader
        Dim sql As String
        ' For server 7 this sends "usp_Server_DO_Get 7,1".
        sql = "usp_Server_DO_Get " & m_ServerID & ",1"
        sdr = DB.VIExecuteReader(sql, m_ConnectionString)
        If Not sdr Is Nothing Then
            Do While sdr.Read
                Dim DigitaOutObj As New Management.DigitaOut
                DigitaOutObj.DOID = CInt(sdr("DOID"))
                DigitaOutObj.ServerID = CInt(sdr("ServerID"))
                DigitaOutObj.DOName = CStr(sdr("Name"))
                DigitaOutObj.Active = CBool(sdr("Active"))
                DigitaOutObj.DONumber = CInt(sdr("DONUmber"))
                m_DOs.Add(DigitaOutObj)
            Loop
            sdr.Close()
            sdr = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the TV-out list from sp_TVOUT_Get; unlike LoadDO and LoadDI it passes an empty
    ''' string instead of m_ConnectionString.
    ''' </summary>
    Sub LoadTVOUT()
        If m_TVOUTList IsNot Nothing Then
            m_TVOUTList.Clear()
            m_TVOUTList = Nothing
        End If
        m_TVOUTList = New ArrayList
        Dim sdr As SqlClient.SqlDataReader
        Dim sql As String
        sql = "sp_TVOUT_Get " & m_ServerID
        sdr = DB.VIExecuteReader(sql, "")
        If Not sdr Is Nothing Then
            Do While sdr.Read
                Dim tvoutObj As New TVOUTClass
                ' Columns map by position in the row's meaning: CamNums to CamList, TickTime to
                ' Frequency, CamMaxNum to ChannelNumber.
                tvoutObj.CamList = CStr(sdr("CamNums"))
                tvoutObj.Frequency = CDbl(sdr("TickTime"))
                tvoutObj.ChannelNumber = CInt(sdr("CamMaxNum"))
                m_TVOUTList.Add(tvoutObj)
            Loop
            sdr.Close()
            sdr = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the digital input list the same way LoadDO does, with one extra call per row.
    ''' </summary>
    Sub LoadDI()
        If m_DIs IsNot Nothing Then
            m_DIs.Clear()
            m_DIs = Nothing
        End If
        m_DIs = New ArrayList
        Dim sdr As SqlClient.SqlDataReader
        Dim sql As String
        sql = "usp_Server_DI_Get " & m_ServerID & ",1"
        sdr = DB.VIExecuteReader(sql, m_ConnectionString)
        If Not sdr Is Nothing Then
            Do While sdr.Read
                Dim DigitaInObj As New Management.DigitaIn
                DigitaInObj.DIID = CInt(sdr("DIID"))
                DigitaInObj.ServerID = CInt(sdr("ServerID"))
                DigitaInObj.DIName = CStr(sdr("Name"))
                DigitaInObj.Active = CBool(sdr("Active"))
                DigitaInObj.DINUmber = CInt(sdr("DINUmber"))
                ' Each input loads its own bound data before it is added, so one call to LoadDI
                ' runs one more database read per input row.
                DigitaInObj.LoadDigitalInBound()
                m_DIs.Add(DigitaInObj)
            Loop
            sdr.Close()
            sdr = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Default property: server(7, 2) returns output number 2 of server 7, loading the list on
    ''' first use or when reset is True.
    ''' </summary>
    Default Public ReadOnly Property DOut(ByVal lServerID As Integer, ByVal lDONumber As Integer, Optional ByVal reset As Boolean = False) As DigitaOut
        Get
            If m_DOs Is Nothing Or reset Then
                LoadDO()
            End If
            Dim DO1 As DigitaOut
            ' Linear scan that needs both the server ID and the output number to match; the first
            ' match wins and no match returns Nothing.
            For Each DO1 In m_DOs
                If DO1.ServerID = lServerID And DO1.DONumber = lDONumber Then
                    Return DO1
                End If
            Next DO1
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Sums ControlNumber over the loaded inputs; it does not call LoadDI itself, so it returns 0
    ''' until DIn or LoadDI has filled m_DIs.
    ''' </summary>
    Public ReadOnly Property TotalControlNumber() As Integer
        Get
            If m_DIs Is Nothing Then Return 0

            Dim sum As Integer
            For Each DIObj As DigitaIn In m_DIs
                sum += DIObj.ControlNumber
            Next
            Return sum
        End Get

    End Property
    ''' <summary>
    ''' Same lookup as DOut but over digital inputs, reloading through LoadDI on first use or when
    ''' reset is True.
    ''' </summary>
    Public ReadOnly Property DIn(ByVal lServerID As Integer, ByVal lDINumber As Integer, Optional ByVal reset As Boolean = False) As DigitaIn
        Get
            If m_DIs Is Nothing Or reset Then
                LoadDI()
            End If
            Dim DI As DigitaIn
            For Each DI In m_DIs
                If DI.ServerID = lServerID And DI.DINUmber = lDINumber Then
                    Return DI
                End If
            Next DI
            Return Nothing
        End Get
    End Property
    'period of time
    Public ReadOnly Property Model240() As Model
        Get
            ' Loaded once with a fixed model number and cached for the life of this object.
            If m_Model240 Is Nothing Then
                m_Model240 = New Model
                m_Model240.Load("VI16240", True)
            End If
            Return m_Model240
        End Get

    End Property
    Public Property IsNTSC() As Boolean
        Get
            Return m_IsNTSC
        End Get
        Set(ByVal Value As Boolean)
            m_IsNTSC = Value
        End Set
    End Property
    Public Property Model() As Model
        Get
            ' Lazy load: the model number comes from the server row and is cached after the first
            ' read.
            If m_model Is Nothing Then
                m_model = New Model
                Dim sql As String
                Dim sdr As SqlClient.SqlDataReader

                sql = "sp_Server_Model_Get " & m_ServerID
                sdr = DB.VIExecuteReader(sql, m_ConnectionString)
                If Not sdr Is Nothing Then
                    ' Only the first row is used.
                    If sdr.Read Then
                        ' A failing Load is swallowed, and because m_model is already non-null the
                        ' load is not retried; callers get an unloaded Model.
                        Try
                            m_model.Load(sdr("ModelNumber"), True)
                        Catch ex As Exception
                        End Try
                    End If
                    ' If the reader is Nothing the empty Model is still cached and returned.
                    sdr.Close()
                    sdr = Nothing
                End If
            End If
            Return m_model
        End Get
        Set(ByVal Value As Model)
            Dim sql As String
            ' Apostrophes in the model number are doubled so the quoted SQL literal stays intact.
            sql = "sp_Server_Update_Model " & m_ServerID & ", '" & Replace(Value.ModelNumber, "'", "''") & "'"
            ' The new model is cached only when the database update succeeds; otherwise the old
            ' one stays.
            If DB.VIExecuteSQL(sql, CommandType.Text, m_ConnectionString) Then

                m_model = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Goes through the Cameras property, so the first call may load the cameras; returns Nothing
    ''' when no camera is active.
    ''' </summary>
    Public ReadOnly Property FirstActiveCamera() As Camera
        Get
            Dim cam As Camera
            For Each cam In Cameras
                If cam.Active Then
                    Return cam
                End If
            Next
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Example: DBIPAddress "dbhost" and ServerID 7 give "dbhost_7"; with no database address it is
    ''' just "7". Each camera loaded by Cameras gets this value as ServerIdentity.
    ''' </summary>
    Public ReadOnly Property Identity() As String
        Get
            If Len(m_DBIPAddress) > 0 Then
                Return m_DBIPAddress + "_" + m_ServerID.ToString
            End If
            Return m_ServerID.ToString
        End Get
    End Property
    Public ReadOnly Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get

    End Property
    Public Property Location() As Location
        Get
            Return m_Location
        End Get
        Set(ByVal Value As Location)
            m_Location = Value
        End Set
    End Property
    Public ReadOnly Property Ex() As Exception
        Get
            Return m_Ex
        End Get

    End Property
    Public Property ServerName() As String
        Get
            Return m_ServerName
        End Get
        Set(ByVal Value As String)
            m_ServerName = Value
        End Set
    End Property
    Public Property Active() As Short
        Get
            Return m_Active
        End Get
        Set(ByVal Value As Short)
            m_Active = Value
        End Set
    End Property
    Public Property AutoRemoteMode() As Boolean
        Get
            Return m_AutoRemoteMode
        End Get
        Set(ByVal Value As Boolean)
            m_AutoRemoteMode = Value
        End Set
    End Property

    Public Property DataIPAddress() As String
        Get
            Return m_DataIPAddress
        End Get
        Set(ByVal Value As String)
            m_DataIPAddress = Value
        End Set
    End Property
    Public Property DBIPAddress() As String
        Get
            Return m_DBIPAddress
        End Get
        Set(ByVal Value As String)
            m_DBIPAddress = Value
        End Set
    End Property
    Public Property ConnectionString() As String
        Get
            Return m_ConnectionString
        End Get
        Set(ByVal Value As String)
            m_ConnectionString = Value
            ' The database address is recomputed from the new connection string, so Identity
            ' follows it.
            m_DBIPAddress = GetGBIPName(m_ConnectionString)
        End Set
    End Property
    Public Property IPAddress() As String
        Get
            Return m_IPAddress
        End Get
        Set(ByVal Value As String)
            m_IPAddress = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the external address only when ExternalFlag is True and one is set; every other case
    ''' gives IPAddress.
    ''' </summary>
    Public Function SelectedIPAddress(ByVal ExternalFlag As Boolean) As String
        If Not ExternalFlag Then Return m_IPAddress
        If Len(m_ExternalIP) = 0 Then
            Return m_IPAddress
        Else
            Return m_ExternalIP
        End If
    End Function
    Public Property Cameras() As Cameras

        '=================================================================
        ' Routine:    Cameras
        ' Inputs:     called from webptz, and Locations.aspx that listing
        '             all the cameras
        ' Outputs:    
        ' Description:return all the cameras from a server
        '             it will also create all the cameraS from database
        '=================================================================
        Get
            ' Loads only once and only for a saved server; with ServerID 0 or an already-built
            ' list the Else branch returns the field.
            If m_Cameras Is Nothing And m_ServerID > 0 Then
                Dim cam As Camera
                Dim sql As String
                Dim sdr As SqlClient.SqlDataReader
                sql = "sp_Cameras_Get " & m_ServerID
                sdr = DB.VIExecuteReader(sql, m_ConnectionString)
                If Not sdr Is Nothing Then
                    ' The collection is created only when the query returns a reader, so on a
                    ' failed query the getter returns Nothing and the next access tries again.
                    m_Cameras = New Cameras
                    While sdr.Read
                        cam = New Camera
                        cam.ConnectionString = m_ConnectionString
                        Try
                            ' A camera is added only when LoadDataNew returns True.
                            If cam.LoadDataNew(sdr("CameraID"), sdr("ServerID"), sdr("CameraNumber"), nzero(sdr("LocationID")), nz(sdr("Location"), ""), sdr("Active"), nzero(sdr("Priority")), nz(sdr("CameraName"), ""), sdr("VideoStandardID"), _
                            sdr("RecordTypeID"), sdr("PTZPort"), sdr("RecordEverySeconds"), sdr("Hidden"), sdr("MaxAllocatedSpace"), sdr("OptionalDataPath")) Then
                                cam.ServerIdentity = Identity
                                m_Cameras.Add(cam)

                            End If

                        Catch ex As Exception 'something wrong with the data, try the older version of LoadDataNew
                            ' When the full call throws, for example because one of the last four
                            ' columns is missing or cannot be converted, the camera is loaded
                            ' again with 0, False, 0, 0 for those columns.
                            If cam.LoadDataNew(sdr("CameraID"), sdr("ServerID"), sdr("CameraNumber"), nzero(sdr("LocationID")), nz(sdr("Location"), ""), sdr("Active"), nzero(sdr("Priority")), nz(sdr("CameraName"), ""), sdr("VideoStandardID"), _
                            sdr("RecordTypeID"), sdr("PTZPort"), 0, False, 0, 0) Then
                                cam.ServerIdentity = Identity
                                m_Cameras.Add(cam)

                            End If

                        End Try
                        cam = Nothing
                    End While
                    ' Assigning to the property name inside its own getter sets the value this Get
                    ' returns.
                    Cameras = m_Cameras
                    sdr.Close()
                    sdr = Nothing
                End If
            Else
                Return m_Cameras
            End If
        End Get
        Set(ByVal Value As Cameras)
            m_Cameras = Value
        End Set
    End Property
    Public Property MaxConnections() As Short
        Get
            Return m_MaxConnections
        End Get
        Set(ByVal Value As Short)
            m_MaxConnections = Value
        End Set
    End Property
    Public Property AutoRecordStart() As Short
        Get
            Return m_AutoRecordStart
        End Get
        Set(ByVal Value As Short)
            m_AutoRecordStart = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it takes and returns Object; the setter converts to Short, which
    ''' throws for values outside the Short range.
    ''' </summary>
    Public Property FileSize()
        Get
            Return m_FileSize
        End Get
        Set(ByVal Value)
            m_FileSize = Value
        End Set
    End Property
    Public Property DataPath() As String
        Get
            Try
                ' In Visual Basic a Nothing string compares equal to "", so both return "".
                If m_DataPath = "" Then Return "" 'file path setup properly
                ' Drops one trailing backslash: "D:\VI\Data\" gives "D:\VI\Data", and a path
                ' without one is returned unchanged.
                If m_DataPath.LastIndexOf("\") = (m_DataPath.Length - 1) Then
                    Return m_DataPath.Substring(0, m_DataPath.Length - 1)
                Else
                    Return m_DataPath
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            m_DataPath = Value
        End Set
    End Property
    Public Property DataPathOffsite() As String
        Get
            Try
                If m_DataPathOffsite = "" Then Return "" 'file path setup properly
                ' Same trimming as DataPath: "D:\VI\Data_COS\" would give "D:\VI\Data_COS".
                If m_DataPathOffsite.LastIndexOf("\") = (m_DataPathOffsite.Length - 1) Then
                    Return m_DataPathOffsite.Substring(0, m_DataPathOffsite.Length - 1)
                Else
                    Return m_DataPathOffsite
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Get
        Set(ByVal Value As String)
            m_DataPathOffsite = Value
        End Set
    End Property
    ''' <summary>
    ''' at least 1
    ''' </summary>
    Public Property OffsiteFrameRate() As Integer
        Get
            Return m_OffsiteFrameRate
        End Get
        Set(ByVal Value As Integer)
            'at least one frame
            m_OffsiteFrameRate = Math.Max(1, Value)
        End Set
    End Property
    ''' <summary>
    ''' Builds a UNC path from the last folder of DataPath and the data address: "D:\VI\Data\" with
    ''' DataIPAddress "srv1" gives "\\srv1\Data".
    ''' </summary>
    Public ReadOnly Property RemotePath() As String
        Get
            Dim path As String

            'go through the number of '\', and cut off the truncted path
            If m_DataPath.LastIndexOf("\") = m_DataPath.Length - 1 Then
                path = m_DataPath.Substring(0, m_DataPath.Length - 1)
            Else
                path = m_DataPath
            End If

            ' m_DataPath must contain a backslash; with none, LastIndexOf gives -1 and Substring
            ' throws.
            path = path.Substring(path.LastIndexOf("\"))
            Return "\\" + m_DataIPAddress + path
        End Get

    End Property
    ''' <summary>
    ''' Also typed as Object; the setter converts the value to Integer.
    ''' </summary>
    Public Property DefaultPort()
        Get
            Return m_DefaultPort
        End Get
        Set(ByVal Value)
            m_DefaultPort = Value
        End Set
    End Property
    ''' <summary>
    ''' Fills every field from one sp_Server_Get row and returns True only when a row was found;
    ''' with no row the fields keep their old values.
    ''' </summary>
    Public Function Load(ByVal ServerID As Integer) As Boolean
        Dim bRetVal As Boolean = False
        Dim sql As String
        Dim sdr As SqlClient.SqlDataReader
        sql = "sp_Server_Get " & ServerID
        sdr = DB.VIExecuteReader(sql, m_ConnectionString)
        If Not sdr Is Nothing Then
            If sdr.Read Then
                ' ServerID is taken from the argument, not the row, and is set only when a row
                ' exists.
                m_ServerID = ServerID
                m_MaxConnections = CShort(sdr("MaxConnections"))
                m_AutoRecordStart = CShort(sdr("AutoRecordStart"))
                m_FileSize = CShort(sdr("FileSize"))
                m_DataPath = CStr(sdr("DataPath"))
                ' Example: DataPath "D:\VI\Data\" gives "D:\VI\Data_COS", "D:\VI\Data" gives the
                ' same, and an empty path gives "_COS".
                m_DataPathOffsite = String.Copy(m_DataPath)
                If Len(m_DataPathOffsite) > 0 AndAlso m_DataPathOffsite.LastIndexOf("\") = (m_DataPathOffsite.Length - 1) Then
                    m_DataPathOffsite = m_DataPathOffsite.Substring(0, m_DataPathOffsite.Length - 1)
                    m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
                Else
                    m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
                End If
                m_DefaultPort = CInt(sdr("DefaultPort"))
                m_ServerName = nz(sdr("ServerName"), "")
                m_Active = CShort(sdr("Active"))
                m_IPAddress = nz(sdr("IPAddress"), "")
                m_DataIPAddress = nz(sdr("DataIPAddress"), "")
                ' These three columns are read together; if any one is missing or cannot be
                ' converted, all three fall back to NTSC on, empty external IP and empty web path.
                Try
                    m_IsNTSC = sdr("IsNTSC")
                    m_ExternalIP = sdr("ExternalIP")
                    m_WebPath = sdr("WebPath")

                Catch ex As Exception
                    m_IsNTSC = True
                    m_ExternalIP = ""
                    m_WebPath = ""
                End Try
                m_AutoRemoteMode = CBool(sdr("AutoRemoteMode"))
                Dim LocationID As Long = nzero(sdr("LocationID"))
                bRetVal = True
                ' The reader is closed before m_Location.Load runs its own query.
                sdr.Close()
                sdr = Nothing
                m_Location.Load(LocationID)
            Else
                sdr.Close()
            End If
        Else
            ' A Nothing reader means the query failed; the error is kept in Ex and False is
            ' returned.
            m_Ex = DB.ex
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Saves the given settings for the existing ServerID and, only on success, copies them into
    ''' the fields.
    ''' </summary>
    Public Function Update(ByVal Active As Boolean, ByVal LocationID As Long, ByVal IPAddress As String, ByVal MaxConnections As Short, ByVal AutoRecordStart As Short, ByVal FileSize As Short, ByVal DataPath As String, ByVal DefaultPort As Integer, ByVal AutoRemoteMode As Boolean, ByVal DataIPAddress As String, ByVal lIsNTSC As Boolean, ByVal lExternalIp As String, ByVal lWebPath As String) As Boolean
        Dim sql As String
        ' The argument order must match sp_Server_Setup exactly and is shared with Add and
        ' AutoUpdate; text values have apostrophes doubled, and an empty DataIPAddress is sent as
        ' IPAddress.
        sql = "sp_Server_Setup " & m_ServerID & ", " & IIf(Active, 1, 0) & ", " & LocationID & ", '" & Replace(IPAddress, "'", "''") & "', " & DefaultPort & ", " & MaxConnections & ", " & FileSize & ", '" & Replace(DataPath, "'", "''") & "', " & AutoRecordStart & ", " & IIf(AutoRemoteMode, 1, 0) & ",'" & Replace(CStr(IIf(Len(DataIPAddress) = 0, IPAddress, DataIPAddress)), "'", "''") & "'," & IIf(lIsNTSC, 1, 0) & ",'" & Replace(lExternalIp, "'", "''") & "','" & Replace(lWebPath, "'", "''") & "'"
        Dim bRetVal As Boolean = False
        If DB.VIExecuteSQL(sql, , m_ConnectionString) Then
            bRetVal = True
            ' ServerName here is the property, not a parameter, so the name is left as it was.
            m_ServerName = ServerName
            ' True is stored as -1 in this Short field.
            m_Active = Active
            m_Location.Load(LocationID)
            m_IPAddress = IPAddress
            m_IsNTSC = lIsNTSC
            m_DataIPAddress = CStr(IIf(Len(DataIPAddress) = 0, IPAddress, DataIPAddress))
            m_MaxConnections = MaxConnections
            m_AutoRecordStart = AutoRecordStart
            m_FileSize = FileSize
            m_DataPath = DataPath
            m_DataPathOffsite = String.Copy(m_DataPath)
            If Len(m_DataPathOffsite) > 0 AndAlso m_DataPathOffsite.LastIndexOf("\") = (m_DataPathOffsite.Length - 1) Then
                m_DataPathOffsite = m_DataPathOffsite.Substring(0, m_DataPathOffsite.Length - 1)
                m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
            Else
                m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
            End If

            m_DefaultPort = DefaultPort
            m_AutoRemoteMode = AutoRemoteMode
            m_ExternalIP = lExternalIp
            m_WebPath = lWebPath
        Else
            m_Ex = DB.ex
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Creates the server by calling sp_Server_Setup with ID 0 and reads the new ServerID from the
    ''' returned row; the data address is sent as IPAddress.
    ''' </summary>
    Public Function Add(ByVal Active As Boolean, ByVal LocationID As Long, ByVal IPAddress As String, ByVal MaxConnections As Short, ByVal AutoRecordStart As Short, ByVal FileSize As Short, ByVal DataPath As String, ByVal DefaultPort As Integer, ByVal AutoRemoteMode As Boolean, ByVal lIsNTSC As Boolean, ByVal lExternalIp As String, ByVal lWebPath As String) As Boolean
        Dim bRetVal As Boolean = False
        Dim sql As String
        sql = "sp_Server_Setup 0, " & IIf(Active, 1, 0) & ", " & LocationID & ", '" & Replace(IPAddress, "'", "''") & "', " & DefaultPort & ", " & MaxConnections & ", " & FileSize & ", '" & Replace(DataPath, "'", "''") & "', " & AutoRecordStart & ", " & IIf(AutoRemoteMode, 1, 0) & ",'" & Replace(IPAddress, "'", "''") & "'," & IIf(lIsNTSC, 1, 0) & ",'" & Replace(lExternalIp, "'", "''") & "','" & Replace(lWebPath, "'", "''") & "'"
        Dim sdr As SqlClient.SqlDataReader

        sdr = DB.VIExecuteReader(sql, m_ConnectionString)
        If Not sdr Is Nothing Then
            If sdr.Read Then
                bRetVal = True
                ' Fields are copied only after the procedure returns a row, so a failed add leaves
                ' this object unchanged.
                m_ServerID = CInt(sdr("ServerID"))
                m_IsNTSC = lIsNTSC
                m_ServerName = ServerName
                m_Active = Active
                m_IPAddress = IPAddress
                m_DataIPAddress = IPAddress
                m_MaxConnections = MaxConnections
                m_AutoRecordStart = AutoRecordStart
                m_FileSize = FileSize
                m_DataPath = DataPath
                m_DataPathOffsite = String.Copy(m_DataPath)
                If Len(m_DataPathOffsite) > 0 AndAlso m_DataPathOffsite.LastIndexOf("\") = (m_DataPathOffsite.Length - 1) Then
                    m_DataPathOffsite = m_DataPathOffsite.Substring(0, m_DataPathOffsite.Length - 1)
                    m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
                Else
                    m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
                End If

                m_DefaultPort = DefaultPort
                m_AutoRemoteMode = AutoRemoteMode
                m_ExternalIP = lExternalIp
                m_WebPath = lWebPath
                sdr.Close()
                sdr = Nothing
                m_Location.Load(LocationID)
            Else
                sdr.Close()
            End If
        Else
            m_Ex = DB.ex
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Writes the current field values back through sp_Server_Setup, for example after the property
    ''' setters have changed them; the fields themselves are not touched.
    ''' </summary>
    Public Function AutoUpdate() As Boolean
        Dim sql As String
        sql = "sp_Server_Setup " & m_ServerID & ", " & IIf(m_Active <> 0, 1, 0) & ", " & m_Location.LocationID & ", '" & Replace(m_IPAddress, "'", "''") & "', " & m_DefaultPort & ", " & m_MaxConnections & ", " & m_FileSize & ", '" & Replace(m_DataPath, "'", "''") & "', " & m_AutoRecordStart & ", " & IIf(m_AutoRemoteMode, 1, 0) & ",'" & Replace(CStr(IIf(Len(m_DataIPAddress) = 0, m_IPAddress, m_DataIPAddress)), "'", "''") & "'," & IIf(m_IsNTSC, 1, 0) & ",'" & Replace(m_ExternalIP, "'", "''") & "','" & Replace(m_WebPath, "'", "''") & "'"
        Dim bRetVal As Boolean
        If DB.VIExecuteSQL(sql, , m_ConnectionString) Then
            bRetVal = True
        Else
            m_Ex = DB.ex
        End If
        Return bRetVal
    End Function
    ''' <summary>
    ''' Fills the fields from values the caller already has, without any database access, and
    ''' returns True in every case.
    ''' </summary>
    Public Function LoadData(ByVal ServerID As Integer, ByVal ServerName As String, ByVal Active As Boolean, ByVal IPAddress As String, ByVal LocationID As Integer, ByVal Location As String, ByVal MaxConnections As Short, ByVal AutoRecordStart As Short, ByVal FileSize As Short, ByVal DataPath As String, ByVal DefaultPort As Integer, ByVal AutoRemoteMode As Boolean, ByVal DataIPAddress As String, Optional ByVal lisNTSC As Boolean = True, Optional ByVal lExternalIp As String = "", Optional ByVal lWebPath As String = "") As Boolean
        Dim bRetVal As Boolean = False
        m_ServerID = ServerID
        m_ServerName = ServerName
        m_Active = Active
        m_IPAddress = IPAddress
        m_DataIPAddress = IIf(Len(DataIPAddress) = 0, IPAddress, DataIPAddress)
        ' Only the location's ID and name are set; the location is not loaded from the database
        ' here.
        m_Location.LocationID = LocationID
        m_Location.Name = Location
        m_MaxConnections = MaxConnections
        m_AutoRecordStart = AutoRecordStart
        m_FileSize = FileSize
        m_DataPath = DataPath
        m_DataPathOffsite = String.Copy(m_DataPath)
        If Len(m_DataPathOffsite) > 0 AndAlso m_DataPathOffsite.LastIndexOf("\") = (m_DataPathOffsite.Length - 1) Then
            m_DataPathOffsite = m_DataPathOffsite.Substring(0, m_DataPathOffsite.Length - 1)
            m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
        Else
            m_DataPathOffsite += COSext 'new Macrovision tape protection scheme
        End If

        m_DefaultPort = DefaultPort
        m_AutoRemoteMode = AutoRemoteMode
        m_IsNTSC = lisNTSC
        m_ExternalIP = lExternalIp
        m_WebPath = lWebPath
        bRetVal = True
        Return bRetVal
    End Function
    ''' <summary>
    ''' Of the parts SplitConnectionString returns, only the server address is kept.
    ''' </summary>
    Private Function GetGBIPName(ByVal connStr As String) As String
        Dim GBIPAddress As String = String.Empty
        Dim GBDatabase As String = String.Empty
        Dim GBUsername As String = String.Empty
        Dim GBPassword As String = String.Empty
        SplitConnectionString(connStr, GBIPAddress, GBDatabase, GBUsername, GBPassword)
        Return GBIPAddress
    End Function
    ''' <summary>
    ''' Example: location "Lobby" and server 7 give "Lobby(7)".
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_Location.Name & "(" & m_ServerID & ")"
    End Function

    ''' <summary>
    ''' Frame rate left for camNumber in its group: MaxFramesPerGroup minus the rates of the other
    ''' active cameras in that group. Needs Model and Cameras to have been loaded first, since it
    ''' reads m_model and m_Cameras directly.
    ''' </summary>
    Public Function AvailableFrameRate(ByVal camNumber As Integer) As Integer
        'sum up the active cameras' frame rate in this group
        Dim sum, fr, GroupNumber, CameraAddress As Integer
        Dim cam As Camera
        ' Cameras are grouped by remainder: with 4 groups, camera 6 is in group 2 and camera 8
        ' (remainder 0) in group 4.
        GroupNumber = camNumber Mod m_model.NumOfGroups
        If GroupNumber = 0 Then GroupNumber = m_model.NumOfGroups
        sum = 0
        For fr = 0 To m_model.CamerasPerGroup - 1
            ' Group 2 with 4 groups and 4 cameras per group covers addresses 2, 6, 10 and 14;
            ' camera 6 skips itself and sums the active ones among 2, 10 and 14.
            CameraAddress = GroupNumber + fr * m_model.NumOfGroups
            If CameraAddress <> camNumber Then
                cam = m_Cameras.GetCamera(CameraAddress)
                If Not cam Is Nothing Then
                    If cam.Active Then
                        sum += cam.RecordSetting.FrameRate
                    End If
                End If
            End If
        Next

        ' Example: rates 5, 5 and 10 against MaxFramesPerGroup 30 leave 10; an overbooked group
        ' returns 0 instead of a negative number.
        fr = m_model.MaxFramesPerGroup - sum
        If fr < 0 Then fr = 0
        Return fr

    End Function
    ''' <summary>
    ''' Reads the pipe-separated registry value into m_UIOptions by position; m_UIOptions must
    ''' already exist, which GetTaskValue ensures.
    ''' </summary>
    Public Sub LoadTasks()
        Dim sTasks() As String
        Dim vTask As String
        Dim I As Integer = 0
        Dim sKeystring As String = Reg.VIGetRegistryValue(TASK_OPTIONS)
        If Not sKeystring Is Nothing Then
            ' Example: "3|4|2|4" stores 3, 4, 2 and 4 under keys 0 to 3; Val turns text it cannot
            ' read into 0.
            sTasks = sKeystring.Split("|"c)

            For Each vTask In sTasks
                m_UIOptions(I) = Val(vTask)
                I += 1
            Next
        Else
            ' With no registry value the defaults are put in place and written back.
            RestoreDefaultTaskValue()
        End If
    End Sub
    ''' <summary>
    ''' Writes keys 0 to 3 of m_UIOptions as one pipe-separated registry value.
    ''' </summary>
    Public Sub SaveTasks()
        Dim sKeystring As String = String.Empty
        Try
            Dim i As Integer = 0
            Do
                If i > 0 Then sKeystring &= "|"
                ' Str puts a leading space before non-negative numbers, so values 3, 4, 2, 4 give
                ' " 3| 4| 2| 4"; Val ignores those spaces when LoadTasks reads them back.
                sKeystring &= Str(m_UIOptions(i))
                i += 1
            Loop Until i > 3
        Catch ex As Exception
            ' Any exception while building the string skips the registry write, so the stored
            ' value stays as it was.
            Return
        End Try
        Reg.VISetRegistryValue(TASK_OPTIONS, sKeystring)
    End Sub
    ''' <summary>
    ''' if local registry doesn't exist, all parameters will be the default values specified in function
    ''' </summary>
    Public Function GetTaskValue(ByVal iActionType As Integer) As Integer
        ' The first call creates the table and fills it from the registry or from the defaults.
        If m_UIOptions Is Nothing Then
            m_UIOptions = New Hashtable
            LoadTasks()
        Else
            ' A key that is not in the Hashtable returns Nothing, and only then is the
            ' registry read again.
            If m_UIOptions.Item(iActionType) Is Nothing Then LoadTasks()
        End If
        ' A key still missing after the reload gives Nothing, which converts to 0, the value of
        ' TaskType.None.
        Return m_UIOptions.Item(iActionType)
    End Function
    ''' <summary>
    ''' Changes only the in-memory table; SaveTasks must be called to keep the change. m_UIOptions
    ''' must exist, so GetTaskValue has to run first.
    ''' </summary>
    Public Sub SetTaskValue(ByVal iActionType As Integer, ByVal iTaskType As Integer)
        If m_UIOptions.Item(iActionType) Is Nothing Then
            m_UIOptions.Add(iActionType, iTaskType)
        Else
            m_UIOptions.Item(iActionType) = iTaskType
        End If
    End Sub
    ''' <summary>
    ''' Default table: left click on an image zooms in, right click shows the single camera image,
    ''' and both PTZ clicks move the camera; the result is saved to the registry right away.
    ''' </summary>
    Public Sub RestoreDefaultTaskValue()
        If m_UIOptions.Item(0) Is Nothing Then
            m_UIOptions.Add(0, Server.TaskType.ZoomIn)
        Else
            m_UIOptions.Item(0) = Server.TaskType.ZoomIn
        End If

        If m_UIOptions.Item(2) Is Nothing Then
            m_UIOptions.Add(2, Server.TaskType.MovePTZCamera)
        Else
            m_UIOptions.Item(2) = Server.TaskType.MovePTZCamera
        End If

        If m_UIOptions.Item(1) Is Nothing Then
            m_UIOptions.Add(1, Server.TaskType.SingleCameraImage)
        Else
            m_UIOptions.Item(1) = Server.TaskType.SingleCameraImage
        End If

        If m_UIOptions.Item(3) Is Nothing Then
            m_UIOptions.Add(3, Server.TaskType.MovePTZCamera)
        Else
            m_UIOptions.Item(3) = Server.TaskType.MovePTZCamera
        End If
        SaveTasks()
    End Sub

End Class
