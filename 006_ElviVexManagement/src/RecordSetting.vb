' Holds one camera's recording settings, reading and writing them through stored procedure calls
' built as SQL text, plus a file format taken from registry values through Reg. Load fills the ID,
' camera and frame fields from the first returned row and then works out RecordFormat. Add creates
' a row and keeps its new ID. AutoUpdate and Update write only when RecordSettingID is positive,
' so Load or Add must have succeeded first. On failure a method returns False and keeps the error
' in Ex.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Management

Public Class RecordSetting
    Protected m_FrameSize As Integer
    Protected m_FrameRate As Short
    Protected m_CameraId As Long
    Protected m_RecordSettingID As Long
    Protected m_RecordTypeID As Short
    Protected m_RecordFormat As Short
    ''' <summary>
    ''' The last error from Load, Add, AutoUpdate or Update; it is not cleared on success, so it can
    ''' hold an older error.
    ''' </summary>
    Protected m_Ex As System.Exception

    Public Property Ex() As System.Exception
        Get
            Return m_Ex
        End Get
        Set(ByVal value As System.Exception)
            m_Ex = value
        End Set
    End Property

    Public ReadOnly Property RecordSettingID() As Long
        Get
            Return m_RecordSettingID
        End Get
    End Property
    Public ReadOnly Property CameraID() As Long
        Get
            Return m_CameraId
        End Get
    End Property
    Public Property FrameRate() As Short
        Get
            Return m_FrameRate
        End Get
        Set(ByVal value As Short)
            m_FrameRate = value
        End Set
    End Property
    Public Property RecordTypeID() As Short
        Get
            Return m_RecordTypeID
        End Get
        Set(ByVal value As Short)
            m_RecordTypeID = value
        End Set
    End Property
    Public Property FrameSize() As Integer
        Get
            Return m_FrameSize
        End Get
        Set(ByVal value As Integer)
            m_FrameSize = value
        End Set
    End Property
    Public Property RecordFormat() As Integer
        Get
            Return m_RecordFormat
        End Get
        Set(ByVal value As Integer)
            m_RecordFormat = value
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when the database gave a row, but RecordFormat is set either way because
    ''' the registry step runs regardless. CameraNumber is a 1-based position in the
    ''' CameraFileFormat list.
    ''' </summary>
    Public Overridable Function Load(ByVal CameraID As Integer, _
                           ByVal CameraNumber As Integer, _
                           Optional ByVal connstring As String = "") As Boolean
        Dim dr As SqlDataReader
        Dim sql As String
        Dim bLoaded As Boolean = False
        sql = "sp_Camera_RecordSetting_Get " & CameraID
        dr = DB.VIExecuteReader(sql, connstring)
        If dr IsNot Nothing Then
            If dr.Read Then
                m_RecordSettingID = dr.Item("RecordSettingID")
                m_CameraId = dr.Item("CameraID")
                m_FrameRate = dr.Item("FrameRate")
                m_FrameSize = dr.Item("FrameSize")
                bLoaded = True
            End If
            dr.Close()
            dr = Nothing
        Else
            m_Ex = DB.ex
        End If

        ' -1 means no per-camera format has been found yet, which sends the code to the general
        ' setting below.
        RecordFormat = -1

        Dim arrFormats As String()
        Dim strvalue As String
        strvalue = Reg.VIGetRegistryValue("CameraFileFormat")
        If Not strvalue Is Nothing Then
            arrFormats = strvalue.Split(CChar(","))
            ' For example, a value of "0,2,1" with CameraNumber 2 picks "2" and gives 2; with
            ' CameraNumber 4 the list is too short and -1 stays. Val turns a non-numeric entry
            ' into 0, not -1.
            If arrFormats.Length >= CameraNumber Then
                RecordFormat = CType(Val(arrFormats(CameraNumber - 1)), Integer)
            End If
        End If
        If RecordFormat = -1 Then
            'CameraFileFormat Not found So use general File Format Setting
            strvalue = Reg.VIGetRegistryValue("FileFormat")
            ' A missing value comes back as Nothing, which VB string comparison treats as equal to
            ' "", so it also gives 100.
            Select Case strvalue
                Case "" 'BI File
                    RecordFormat = 100
                Case "1" 'VJPEG3
                    RecordFormat = 1
                Case "2" 'VJPEG4
                    RecordFormat = 2
                Case Else 'VJPEG2
                    RecordFormat = 0
            End Select
        End If
        Return bLoaded
    End Function
    ''' <summary>
    ''' Returns False without writing when no row ID is known. A frame rate of zero or below is
    ''' raised to 1 in the object before it is written.
    ''' </summary>
    Public Overridable Function AutoUpdate(Optional ByVal connstring As String = "") As Boolean
        Dim bUpdated As Boolean = False
        Dim sql As String
        If m_RecordSettingID > 0 Then
            If m_FrameRate <= 0 Then
                m_FrameRate = 1
            End If
            sql = "sp_Camera_RecordSetting_Update " & m_CameraId & ", " & m_FrameRate & ", " & m_FrameSize

            If DB.VIExecuteSQL(sql, CommandType.Text, connstring) Then
                bUpdated = True
            Else
                m_Ex = DB.ex
            End If


        End If
        Return bUpdated
    End Function
    ''' <summary>
    ''' The fields change only after the write succeeds, so on failure the object keeps its earlier
    ''' values. Unlike AutoUpdate, it passes an empty connection string.
    ''' </summary>
    Public Function Update(ByVal FrameRate As Short, _
                            ByVal Framesize As Integer) As Boolean
        Dim bUpdated As Boolean = False
        Dim sql As String
        If m_RecordSettingID > 0 Then
            sql = "sp_Camera_RecordSetting_Update " & m_CameraId & ", " & _
                    FrameRate & ", " & Framesize
            If DB.VIExecuteSQL(sql, CommandType.Text, "") Then
                bUpdated = True
                m_FrameRate = FrameRate
                m_FrameSize = Framesize
            Else
                m_Ex = DB.ex
            End If
        End If
        Return bUpdated
    End Function
    ''' <summary>
    ''' RecordTypeID is not part of the insert text and is kept only in this object. The new ID
    ''' comes from the first row the insert returns; with no row, nothing is stored and False is
    ''' returned.
    ''' </summary>
    Public Overridable Function Add(ByVal CameraID As Long, _
                                    ByVal FrameRate As Short, _
                                    ByVal FrameSize As Integer, _
                                    Optional ByVal RecordTypeID As Short = 2 _
                                    ) As Boolean
        Dim dr As SqlDataReader
        Dim bAdded As Boolean = False
        Dim sql As String
        sql = "sp_Camera_RecordSetting_Insert " & CameraID & ", " & FrameRate & ", " & FrameSize
        dr = DB.VIExecuteReader(sql, "")
        If dr IsNot Nothing Then
            If dr.Read() Then
                m_RecordSettingID = dr.Item("RecordSettingID")
                m_CameraId = CameraID
                m_FrameRate = FrameRate
                m_FrameSize = FrameSize
                m_RecordTypeID = RecordTypeID
                bAdded = True
            End If
            dr.Close()
            dr = Nothing
        Else
            m_Ex = DB.ex
        End If
        Return bAdded
    End Function
    Public Sub Dispose()
    End Sub
End Class
