' Camera holds one camera's database row and the setting objects attached to it. Load, ReLoad and
' Add fill the fields from a stored-procedure reader, while LoadDataNew fills them from values
' already in hand and then reads the camera's digital outputs. AutoUpdate and UpdatePTZ write
' fields back, keyed by server id and camera number. The PTZ, motion, record and video settings
' and the motion zones are loaded lazily on first read using m_CameraID and m_connstring, so those
' two must be set before such reads. Database failures reported by the DB helper are stored in Ex
' rather than raised.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Common.DB
Public Class Camera
    'Description:
    'This class holds the camera properties and abilities.
    '	It handles the following: AutoUpdate, Load, ReLoad, UpdatePTZ, and Add.


    Private m_ServerID As Integer
    Private m_CameraID As Integer
    Private m_CameraNumber As Short
    Private m_RecordTypeID As Short
    Private m_VideoStandardID As Short
    ''' <summary>
    ''' Created with the object so FullCameraName, CameraName, ToString and AutoUpdate can read it
    ''' before any load. Assigning Nothing through Location makes those members throw.
    ''' </summary>
    Private m_Location As New Location
    Private m_Priority As Short
    Private m_CameraName As String
    Private m_Active As Boolean
    Private m_VideoSettings As VideoSettings
    Private m_RecordSetting As RecordSetting
    Private m_MotionSetting As MotionSetting
    Private m_PTZSetting As PTZSetting
    Private m_Ex As Exception
    Private m_PTZPort As Short
    Private m_PTZCurrentPreset As Integer
    Private m_RecordEverySeconds As Integer
    Private m_maxSpace As Integer
    Private m_MotionZones As ArrayList
    Private m_NewMotionZones As ArrayList
    Private m_PrivacyZones As ArrayList
    Private m_MotionPercent As ArrayList
    ''' <summary>
    ''' Connection string passed to the loads, AutoUpdate, LoadDigitalOut and the lazy setting
    ''' loads. Set it through ConnectionString before calling any of them.
    ''' </summary>
    Protected m_connstring As String

    ''' <summary>
    ''' Raw visibility flag. The m_Visible property combines it with Hidden.
    ''' </summary>
    Public m_lVisible As Boolean
    Private m_ServerIdentity As String
    Private m_Hidden As Boolean

    ''' <summary>
    ''' Filled by LoadDigitalOut with one DigitalInOutControl per output row, and cleared at the
    ''' start of each call.
    ''' </summary>
    Public m_CameraDoutList As New ArrayList
    Private m_OptionalDataPath As String = String.Empty

    Public Property OptionalDataPath() As String
        Get
            Return m_OptionalDataPath
        End Get
        Set(ByVal value As String)
            m_OptionalDataPath = value
        End Set
    End Property

    Public ReadOnly Property FullCameraName() As String
        Get
            ' For camera number 3 at location "Lobby" this gives "C3-Lobby".
            Return "C" & m_CameraNumber & "-" & m_Location.Name
        End Get
    End Property

    Public Property m_Visible() As Boolean
        Get
            ' True only when the raw flag is set and the camera is not hidden. The setter writes
            ' only the raw flag, so a hidden camera reads as invisible whatever is assigned.
            Return m_lVisible And Not m_Hidden
        End Get
        Set(ByVal Value As Boolean)
            m_lVisible = Value
        End Set
    End Property

    Public Property MotionPercent() As ArrayList
        Get
            ' The getter never returns Nothing. If the setter assigns Nothing, the next read
            ' replaces it with a new empty list.
            If m_MotionPercent Is Nothing Then
                m_MotionPercent = New ArrayList
            End If
            Return m_MotionPercent
        End Get
        Set(ByVal value As ArrayList)
            m_MotionPercent = value
        End Set
    End Property

    Public Property MotionZones() As ArrayList
        Get
            If m_MotionZones Is Nothing Then
                m_MotionZones = New ArrayList
            End If
            Return m_MotionZones
        End Get
        Set(ByVal value As ArrayList)
            m_MotionZones = value
        End Set
    End Property

    Public ReadOnly Property NewMotionZones() As ArrayList
        Get
            ' The first read queries the database through ReloadMotionZones, so m_CameraID and
            ' m_connstring must already be set. Later reads return the cached list until
            ' ReloadMotionZones runs again.
            If m_NewMotionZones Is Nothing Then
                ReloadMotionZones()
            End If
            Return m_NewMotionZones
        End Get
    End Property

    Public Property PrivacyZones() As ArrayList
        Get
            If m_PrivacyZones Is Nothing Then
                m_PrivacyZones = New ArrayList
            End If
            Return m_PrivacyZones
        End Get
        Set(ByVal value As ArrayList)
            m_PrivacyZones = value
        End Set
    End Property

    Public Overridable Property ServerIdentity() As String
        Get
            ' Len of Nothing is 0, so an unset identity falls back to the numeric server id as
            ' text: ServerID 7 gives "7".
            If Len(m_ServerIdentity) > 0 Then Return m_ServerIdentity
            Return m_ServerID.ToString
        End Get
        Set(ByVal value As String)
            m_ServerIdentity = value
        End Set
    End Property

    Public Property maxSpace() As Integer
        Get
            Return m_maxSpace
        End Get
        Set(ByVal value As Integer)
            m_maxSpace = value
        End Set
    End Property

    Public Property Hidden() As Boolean
        Get
            Return m_Hidden
        End Get
        Set(ByVal value As Boolean)
            m_Hidden = value
        End Set
    End Property

    Public Overridable Property RecordEverySeconds() As Integer
        Get
            Return m_RecordEverySeconds
        End Get
        Set(ByVal value As Integer)
            m_RecordEverySeconds = value
        End Set
    End Property

    Public Overridable ReadOnly Property IsIPCamera() As Boolean
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property PTZSetting() As PTZSetting
        Get
            ' Loaded once with the current camera id and connection string. The result of Load is
            ' not checked, so the object is cached even if loading did nothing.
            If m_PTZSetting Is Nothing Then
                m_PTZSetting = New PTZSetting
                m_PTZSetting.Load(m_CameraID, m_connstring)
            End If
            Return m_PTZSetting
        End Get
    End Property
    Public Overridable ReadOnly Property PTZAddress(Optional ByVal strDB As String = "") As Integer
        Get
            ' Shares the cache with PTZSetting. Whichever of the two is read first decides which
            ' connection string loads it, and strDB is ignored once the cache is filled.
            If m_PTZSetting Is Nothing Then
                m_PTZSetting = New PTZSetting
                m_PTZSetting.Load(m_CameraID, strDB)
            End If
            Return m_PTZSetting.PTZAddress
        End Get
    End Property

    Public Property PTZPorts() As Short
        Get
            Return m_PTZPort
        End Get
        Set(ByVal Value As Short)
            m_PTZPort = Value
        End Set
    End Property


    Public Property PTZCurrentPreset() As Integer
        Get
            Return m_PTZCurrentPreset
        End Get
        Set(ByVal Value As Integer)
            m_PTZCurrentPreset = Value
        End Set
    End Property

    Public Property ConnectionString() As String
        Get
            Return m_connstring
        End Get
        Set(ByVal Value As String)
            m_connstring = Value
        End Set
    End Property


    Public Property MotionSetting() As MotionSetting
        Get
            ' If LoadNew reports False, the getter returns Nothing, but the new object stays
            ' cached, so later reads return it unloaded. RecordSetting and VideoSettings follow
            ' the same pattern.
            If m_MotionSetting Is Nothing Then
                m_MotionSetting = New MotionSetting
                If m_MotionSetting.LoadNew(m_CameraID, m_connstring) Then
                    Return m_MotionSetting
                End If
            Else
                Return m_MotionSetting
            End If
        End Get
        Set(ByVal Value As MotionSetting)
            m_MotionSetting = Value
        End Set
    End Property
    Public Property RecordSetting() As RecordSetting
        Get
            If m_RecordSetting Is Nothing Then
                m_RecordSetting = New RecordSetting
                ' Record settings are loaded with both the camera id and the camera number.
                If m_RecordSetting.Load(m_CameraID, m_CameraNumber, m_connstring) Then
                    Return m_RecordSetting
                Else
                    'something went wrong
                End If
            Else
                Return m_RecordSetting
            End If
        End Get
        Set(ByVal Value As RecordSetting)
            m_RecordSetting = Value
        End Set
    End Property

    Public Property VideoSettings() As VideoSettings
        Get
            If m_VideoSettings Is Nothing Then
                m_VideoSettings = New VideoSettings
                If m_VideoSettings.Load(m_CameraID, m_connstring) Then
                    Return m_VideoSettings
                End If
            Else
                Return m_VideoSettings
            End If
        End Get
        Set(ByVal Value As VideoSettings)
            m_VideoSettings = Value
        End Set
    End Property

    Public Property Ex() As Exception
        Get
            Return m_Ex
        End Get
        Set(ByVal Value As Exception)
            m_Ex = Value
        End Set
    End Property

    Public Overridable Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property

    Public Overridable Property CameraID() As Integer
        Get
            Return m_CameraID
        End Get
        Set(ByVal Value As Integer)
            m_CameraID = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is Integer, but the field is Short. Under Option Strict Off, assigning a value
    ''' above 32767 throws an OverflowException during the implicit narrowing.
    ''' </summary>
    Public Overridable Property CameraNumber() As Integer
        Get
            Return m_CameraNumber
        End Get
        Set(ByVal Value As Integer)
            m_CameraNumber = Value
        End Set
    End Property
    Public Overridable ReadOnly Property Identity() As Integer
        Get
            ' Returns the camera number, not the database CameraID.
            Return m_CameraNumber
        End Get
    End Property
    Public Overridable Property Active() As Boolean
        Get
            Return m_Active
        End Get
        Set(ByVal Value As Boolean)
            m_Active = Value
        End Set
    End Property

    Public Property RecordTypeID() As Short
        Get
            Return m_RecordTypeID
        End Get
        Set(ByVal Value As Short)
            m_RecordTypeID = Value
        End Set
    End Property

    Public Property Priority() As Short
        Get
            Return m_Priority
        End Get
        Set(ByVal Value As Short)
            m_Priority = Value
        End Set
    End Property

    Public Property VideoStandardID() As Short
        Get
            Return m_VideoStandardID
        End Get
        Set(ByVal Value As Short)
            m_VideoStandardID = Value
        End Set
    End Property

    Public Property Location() As Location
        Get
            Return m_Location
        End Get
        Set(ByVal Value As Location)
            m_Location = Value
        End Set
    End Property

    Public Overridable Property CameraName() As String
        Get
            ' The getter and setter work on the location's name, not on m_CameraName, even though
            ' the loads fill m_CameraName.
            Return m_Location.Name
        End Get
        Set(ByVal value As String)
            m_Location.Name = value
        End Set
    End Property


    ''' <summary>
    ''' Calls sp_Camera_Insert with the server and camera number, then copies the returned row into
    ''' the fields. It returns True only when a row comes back. The location is loaded only for a
    ''' positive LocationID; otherwise the current location is left unchanged.
    ''' </summary>
    Public Function Add(ByVal ServerID As Integer, ByVal CameraNumber As Short, Optional ByVal LocationID As Long = 0) As Boolean
        'returns False if failed
        'Creates a default camera in the database
        'and returns values from database

        Const PROCEDURE As String = "Camera.Add()"

        Dim s As String
        Dim rsusp As SqlDataReader
        Add = False

        s = "sp_Camera_Insert " & ServerID & ", " & CameraNumber
        rsusp = VIExecuteReader(s, m_connstring)
        If Not rsusp Is Nothing Then
            If rsusp.Read Then
                'ok value returned
                m_CameraID = rsusp("CameraID")
                m_ServerID = ServerID
                m_CameraNumber = CameraNumber
                m_Active = rsusp("Active")
                ' Only Priority and CameraName go through nzero or nz. The other columns are
                ' assigned directly, so a DBNull in any of them raises InvalidCastException on
                ' conversion.
                m_Priority = nzero(rsusp("Priority"))
                m_CameraName = nz(rsusp("CameraName"), "")
                m_VideoStandardID = rsusp("VideoStandardID")
                m_RecordTypeID = rsusp("RecordTypeID")
                m_PTZPort = rsusp("PTZPort")
                m_RecordEverySeconds = rsusp("RecordEverySeconds")
                m_maxSpace = rsusp("MaxAllocatedSpace")
                m_Hidden = rsusp("Hidden")
                m_OptionalDataPath = rsusp("OptionalDataPath")
                Add = True
            End If

            'close the reader
            rsusp.Close()
            rsusp = Nothing
            ' Runs whenever a reader was returned, even if it had no row.
            If LocationID > 0 Then
                m_Location.Load(LocationID)
            End If
        Else
            'unable to insert camera
            m_Ex = DB.ex
        End If
    End Function

    Sub ReloadRecordType()

        Const PROCEDURE As String = "Camera.ReloadRecordType"
        Dim rsusp As SqlDataReader
        Dim strSql As String

        ' Refreshes only RecordTypeID, found by server id and camera number. When no row matches,
        ' the current value is kept.
        strSql = "select RecordTypeID from cm_cameras where serverid=" & m_ServerID & " and cameranumber=" & m_CameraNumber
        rsusp = VIExecuteReader(strSql, m_connstring)

        If Not rsusp Is Nothing Then
            If rsusp.Read Then
                'ok value returned
                m_RecordTypeID = CType(rsusp("RecordTypeID"), Short)
            End If

            'close the reader
            rsusp.Close()
            rsusp = Nothing
        End If

    End Sub

    Sub ReloadMotionSetting()

        Const PROCEDURE As String = "Camera.ReloadMotionSetting()"

        Try
            ' Refreshes the cached motion setting in place. If MotionSetting has never been read,
            ' the field is Nothing, and the empty Catch swallows the resulting exception. Read
            ' MotionSetting first.
            m_MotionSetting.LoadNew(m_CameraID, m_connstring)
        Catch ex As Exception
        End Try
    End Sub

    Function ReLoad() As Boolean

        'updates camera properties with values from database.
        'read sp_camera_get

        Const PROCEDURE As String = "Camera.ReLoad()"

        Dim rsusp As SqlDataReader
        Dim strSql As String
        Dim l As Integer

        ReLoad = False
        ' Same query as Load, but keyed by the current fields. Those fields must come from an
        ' earlier Load, Add or LoadDataNew.
        strSql = "sp_Camera_get " & m_ServerID & ", " & m_CameraNumber & ", " & m_CameraID
        rsusp = VIExecuteReader(strSql, m_connstring)

        If Not rsusp Is Nothing Then
            If rsusp.Read Then
                'ok value returned
                m_CameraID = rsusp("CameraID")
                m_ServerID = CType(rsusp("ServerID"), Integer)
                m_CameraNumber = rsusp("CameraNumber")
                m_Active = rsusp("Active")
                m_Priority = CType(rsusp("Priority"), Short)
                m_PTZPort = CType(rsusp("PTZPort"), Short)
                m_CameraName = nz(rsusp("CameraName"), "")
                m_VideoStandardID = CType(rsusp("VideoStandardID"), Short)
                m_RecordTypeID = CType(rsusp("RecordTypeID"), Short)
                l = nzero(rsusp("LocationID"))
                m_RecordEverySeconds = rsusp("RecordEverySeconds")
                m_maxSpace = rsusp("MaxAllocatedSpace")
                m_Hidden = rsusp("Hidden")
                m_OptionalDataPath = rsusp("OptionalDataPath")
                ReLoad = True
            End If

            'close the reader
            rsusp.Close()
            rsusp = Nothing
            ' Called after the reader is closed. When no row was read, l is still 0, so the
            ' location is loaded with 0.
            m_Location.Load(l)
        Else
            m_Ex = DB.ex
        End If
    End Function

    ''' <summary>
    ''' All three keys are passed to sp_Camera_get. CameraID is a Long here and is converted into
    ''' the Integer field from the returned row.
    ''' </summary>
    Public Overridable Function Load(ByVal ServerID As Integer, ByVal CameraNumber As Short, ByVal CameraID As Long) As Boolean

        'updates camera properties with values from database.
        'read sp_camera_get

        Const PROCEDURE As String = "Camera.Load"

        Dim rsusp As SqlDataReader
        Dim strSql As String
        Dim l As Integer

        Load = False
        strSql = "sp_Camera_get " & ServerID & ", " & CameraNumber & ", " & CameraID
        rsusp = VIExecuteReader(strSql, m_connstring)

        If Not rsusp Is Nothing Then
            If rsusp.Read Then
                m_CameraID = rsusp("CameraID")
                m_ServerID = CType(rsusp("ServerID"), Integer)
                m_CameraNumber = rsusp("CameraNumber")
                m_Active = rsusp("Active")
                m_Priority = CType(rsusp("Priority"), Short)
                m_PTZPort = CType(rsusp("PTZPort"), Short)
                m_CameraName = nz(rsusp("CameraName"), "")
                m_VideoStandardID = CType(rsusp("VideoStandardID"), Short)
                m_RecordTypeID = CType(rsusp("RecordTypeID"), Short)
                l = nzero(rsusp("LocationID"))
                m_RecordEverySeconds = rsusp("RecordEverySeconds")
                m_maxSpace = rsusp("MaxAllocatedSpace")
                m_Hidden = rsusp("Hidden")
                m_OptionalDataPath = rsusp("OptionalDataPath")
                Load = True
            End If
            rsusp.Close()
            rsusp = Nothing
            ' As in ReLoad, this still runs with l = 0 when the query returned no row.
            m_Location.Load(l)
        Else
            m_Ex = DB.ex
        End If
    End Function

    Function UpdatePTZ() As Boolean

        'this updates the PTZ port setting
        Const PROCEDURE As String = "Camera.UpdatePTZ()"
        Dim strSql As String

        ' With a non-positive key, the function returns its default False and leaves Ex untouched.
        If m_ServerID > 0 And m_CameraNumber > 0 Then
            strSql = "UPDATE CM_Cameras set PTZPort = " & m_PTZPort & " Where ServerID=" & m_ServerID & " and CameraNumber = " & m_CameraNumber
            If VIExecuteSQL(strSql, CommandType.Text, "") Then
                UpdatePTZ = True
            Else
                m_Ex = DB.ex
            End If

        End If
    End Function

    Public Overridable Function AutoUpdate() As Boolean
        Dim strSql As String
        AutoUpdate = False
        If m_ServerID > 0 And m_CameraNumber > 0 Then

            ' Booleans are sent as 1 or 0. The data path is wrapped in single quotes with embedded
            ' quotes doubled, so C:\it's becomes 'C:\it''s'. The argument order must match the
            ' sp_Camera_Update parameters.
            strSql = "sp_Camera_Update " & m_ServerID & ", " & m_CameraNumber & ", " & IIf(m_Active, 1, 0) & ", " & m_Priority & ", " & m_Location.LocationID & ", " & m_VideoStandardID & ", " & m_RecordTypeID & "," & m_RecordEverySeconds & "," & m_maxSpace & "," & IIf(m_Hidden, 1, 0) & ",'" & Replace(m_OptionalDataPath, "'", "''") & "'"
            If VIExecuteSQL(strSql, CommandType.Text, m_connstring) Then
                AutoUpdate = True
            Else
                m_Ex = DB.ex
            End If

            'update recordsetting to turn off if camera is turned off
            If Not m_Active And Not (m_RecordSetting Is Nothing) Then
                If m_RecordSetting.FrameRate > 0 And m_RecordSetting.CameraID > 0 Then
                    m_RecordSetting.FrameRate = 0
                    m_RecordSetting.AutoUpdate("")
                End If

            End If

        Else
            'object is not loaded
            AutoUpdate = False
            ' Reached when ServerID or CameraNumber is 0 or negative, for example on a new,
            ' never-loaded Camera.
            m_Ex = New Exception("Camera not loaded")
            m_Ex.Source = "Camera.Update"
        End If
    End Function

    ''' <summary>
    ''' Copies the supplied values into the fields without querying the camera row. The location
    ''' gets only its id and name and is not loaded from the database. The function always returns
    ''' True.
    ''' </summary>
    Public Function LoadDataNew(ByVal CameraID As Long, ByVal ServerID As Integer, ByVal CameraNumber As Short, ByVal LocationID As Long, _
        ByVal LocationName As String, ByVal Active As Boolean, ByVal Priority As Short, ByVal CameraName As String, ByVal VideoStandardID As Short, _
        ByVal RecordTypeID As Short, ByVal PTZPort As Integer, ByVal lRecordEverySeconds As Integer, ByVal lHidden As Boolean, ByVal lMaxSpace As Integer, ByVal lOptionalDataPath As String) As Boolean

        m_CameraID = CameraID
        m_ServerID = ServerID
        m_CameraNumber = CameraNumber
        m_Location.LocationID = LocationID
        m_Location.Name = LocationName
        m_Active = Active
        m_Priority = Priority
        m_PTZPort = PTZPort
        m_CameraName = CameraName
        m_VideoStandardID = VideoStandardID
        m_RecordTypeID = RecordTypeID
        m_RecordEverySeconds = lRecordEverySeconds
        m_Hidden = lHidden
        m_maxSpace = lMaxSpace
        m_OptionalDataPath = lOptionalDataPath

        ' Reads from the database, so m_connstring must be set before this call.
        LoadDigitalOut(m_CameraID)

        Return True

    End Function

    Public Overrides Function ToString() As String
        ' Uses a different format from FullCameraName: camera 3 at "Lobby" gives "C-3:Lobby".
        Return "C-" & m_CameraNumber & ":" & m_Location.Name
    End Function

    Public Sub LoadDigitalOut(ByVal camID As Integer)
        Try
            Dim DoutControl As DigitalInOutControl
            Dim rs As SqlClient.SqlDataReader
            Dim strSql As String

            ' Cleared first so repeated calls do not duplicate entries. Any exception, including a
            ' failed cast of a column, is swallowed, which can leave the list partly filled.
            m_CameraDoutList.Clear()

            strSql = "usp_CameraOut_Get_ByCamID " & camID
            rs = VIExecuteReader(strSql, m_connstring)

            Dim s As Integer
            If Not rs Is Nothing Then
                Do While rs.Read()
                    DoutControl = New DigitalInOutControl
                    DoutControl.DOID = rs("DOID")
                    DoutControl.ServerID = rs("ServerID")
                    DoutControl.DONumber = rs("DONumber")
                    DoutControl.Duration = rs("OutDuration")
                    s = rs("DOID")
                    m_CameraDoutList.Add(DoutControl)
                Loop
                rs.Close()
                rs = Nothing
            End If

        Catch ex As Exception

        End Try
    End Sub


    Sub ReloadMotionZones()

        'reload the new construct motion zones array

        Const PROCEDURE As String = "MotionSetting.ReloadMotionZones"
        Dim rs As SqlDataReader
        Dim strSql As String
        Dim newZone As MotionZone

        ' Replaced before the query, so if no reader is returned, NewMotionZones yields an empty
        ' list and does not query again on later reads.
        m_NewMotionZones = New ArrayList

        strSql = "sp_Camera_MotionSetting_Pixel_Get " & m_CameraID
        rs = VIExecuteReader(strSql, m_connstring)


        If Not rs Is Nothing Then
            Do While rs.Read
                ' Each zone is built with the camera id and filled from one pixel-setting row, in
                ' reader order.
                newZone = New MotionZone(m_CameraID)
                newZone.ZoneID = CType(rs("ZoneID"), Integer)
                newZone.X1 = CType(rs("X1"), Integer)
                newZone.Y1 = CType(rs("Y1"), Integer)
                newZone.Width = CType(rs("Width"), Integer)
                newZone.Height = CType(rs("Height"), Integer)
                newZone.PercentValue = CType(rs("PercentValue"), Integer)
                newZone.Triggered = CType(rs("Triggered"), Integer)
                newZone.EventTag = Format(rs("EventTag"), "")
                m_NewMotionZones.Add(newZone)
            Loop

            rs.Close()
            rs = Nothing
        End If
    End Sub
End Class
