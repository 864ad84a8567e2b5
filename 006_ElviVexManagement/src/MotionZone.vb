' Represents one rectangular motion zone of a camera and saves or deletes it through stored
' procedures run via DB. Coordinates are stored as integers and mirrored as percentages at 1000
' units per percent. A ZoneID of 0 means the zone is not stored yet: Save then inserts instead of
' updating, and Delete does nothing. X2 and Y2 are kept in memory only and are never sent to the
' database.
Imports ElviVex
Public Class MotionZone
    Private m_ZoneID As Integer = 0
    Private m_CameraID As Integer
    Private m_X1 As Integer = 0
    Private m_Y1 As Integer = 0
    Private m_Width As Integer = 0
    Private m_Height As Integer = 0
    Private m_PercentValue As Integer = 0
    ''' <summary>
    ''' New zones start with Triggered set to 1, and Save sends that value unchanged.
    ''' </summary>
    Private m_Triggered As Integer = 1
    Private m_EventTag As String = String.Empty
    Private m_X2 As Integer = 0
    Private m_Y2 As Integer = 0

    Public Property ZoneID() As Integer
        Get
            Return m_ZoneID
        End Get
        Set(ByVal value As Integer)
            m_ZoneID = value
        End Set
    End Property

    ReadOnly Property CameraID() As Integer
        Get
            Return m_CameraID
        End Get
    End Property

    Property X1() As Integer
        Get
            Return m_X1
        End Get
        Set(ByVal value As Integer)
            m_X1 = value
        End Set
    End Property

    Property Y1() As Integer
        Get
            Return m_Y1
        End Get
        Set(ByVal value As Integer)
            m_Y1 = value
        End Set
    End Property

    Property Width() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal value As Integer)
            m_Width = value
        End Set
    End Property

    Property Height() As Integer
        Get
            Return m_Height
        End Get
        Set(ByVal value As Integer)
            m_Height = value
        End Set
    End Property

    Property PercentValue() As Integer
        Get
            Return m_PercentValue
        End Get
        Set(ByVal value As Integer)
            m_PercentValue = value
        End Set
    End Property

    Property Triggered() As Integer
        Get
            Return m_Triggered
        End Get
        Set(ByVal value As Integer)
            m_Triggered = value
        End Set
    End Property

    Property EventTag() As String
        Get
            Return m_EventTag
        End Get
        Set(ByVal value As String)
            m_EventTag = value
        End Set
    End Property

    ''' <summary>
    ''' The percent properties are untyped Objects. The getter divides by 1000 and rounds with CInt,
    ''' which rounds halves to even, so 44500 reads as 44 and 45500 as 46. The setter clamps to
    ''' 0..100, so 150 stores 100000 and -5 stores 0.
    ''' </summary>
    Public Property X_Percent()
        Get
            Return CInt(m_X1 / 1000)
        End Get
        Set(ByVal Value)
            If Value > 100 Then Value = 100
            If Value < 0 Then Value = 0
            ' Because Value is an Object, a fraction such as 12.5 stores 12500 and is not rounded
            ' to a whole percent first.
            m_X1 = Value * 1000
        End Set
    End Property
    Public Property Y_Percent()
        Get
            Return CInt(m_Y1 / 1000)
        End Get
        Set(ByVal Value)
            If Value > 100 Then Value = 100
            If Value < 0 Then Value = 0
            m_Y1 = Value * 1000
        End Set
    End Property
    Public Property Width_Percent()
        Get
            Return CInt(m_Width / 1000)
        End Get
        Set(ByVal Value)
            If Value > 100 Then Value = 100
            If Value < 0 Then Value = 0
            m_Width = Value * 1000
        End Set
    End Property
    Public Property Height_Percent()
        Get
            Return CInt(m_Height / 1000)
        End Get
        Set(ByVal Value)
            If Value > 100 Then Value = 100
            If Value < 0 Then Value = 0
            m_Height = Value * 1000
        End Set
    End Property

    Public Property X2() As Integer
        Get
            Return m_X2
        End Get
        Set(ByVal value As Integer)
            m_X2 = value
        End Set
    End Property
    Public Property Y2() As Integer
        Get
            Return m_Y2
        End Get
        Set(ByVal value As Integer)
            m_Y2 = value
        End Set
    End Property
    Sub New(ByVal CameraID As Integer)
        m_CameraID = CameraID
    End Sub
    ''' <summary>
    ''' Uses the event tag as the display text, so an empty tag gives an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_EventTag
    End Function
    Public Sub Save(Optional connstring As String = "")
        Dim sqllocal As String
        If m_ZoneID = 0 Then
            ' The insert binds the zone by m_CameraID. The new ID is not read back, so m_ZoneID
            ' stays 0 and a second Save inserts another row.
            sqllocal = "sp_Camera_MotionSetting_Pixel_Insert " & m_CameraID & "," & m_X1 & ","
            sqllocal = sqllocal & m_Y1 & "," & m_Width & "," & m_Height & "," & m_PercentValue & "," & m_Triggered
            sqllocal = sqllocal & ",'" & rq(m_EventTag) & "'"

        Else
            ' The update is keyed by m_ZoneID alone; the camera ID is not sent.
            sqllocal = "sp_Camera_MotionSetting_Pixel_Update " & m_ZoneID & "," & m_X1 & ","
            sqllocal = sqllocal & m_Y1 & "," & m_Width & "," & m_Height & "," & m_PercentValue & "," & m_Triggered
            sqllocal = sqllocal & ",'" & rq(m_EventTag) & "'"
        End If

        ' The result of the call is ignored, so Save gives the caller no sign of failure.
        DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring)
    End Sub
    Public Sub Delete(Optional connstring As String = "")
        ' A zone that was never saved (ID 0) has no row to remove, so nothing is sent.
        If m_ZoneID = 0 Then Return
        Dim sqllocal As String
        sqllocal = "sp_Camera_MotionSetting_Pixel_Delete " & m_ZoneID
        DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring)

    End Sub

End Class
