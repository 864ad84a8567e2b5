' Holds one camera's motion-detection settings, starting from VI defaults, and moves them to and
' from the database through stored procedures sent as SQL text via DB. Load and LoadNew fill the
' fields from the first returned row. Update, UpdateNew, Add and AddNew write values and copy them
' into the fields only when the call succeeds. AutoUpdate writes the current fields back, so it
' relies on m_CameraID having been set by an earlier load or add. When DB reports failure, the
' methods return False and keep DB.ex in m_Ex.
Imports ElviVex
Imports System.Data.SqlClient
Public Class MotionSetting
    Private m_CameraID As Integer
    Private m_PercentImageArea As Short = VI.AREADEFAULT
    Private m_Sensitivity As Short = VI.SENSITIVITYDEFAULT
    Private m_SampleInterval As Short = VI.SAMPLEINTERVALDEFAULT
    Private m_SquareSize As Short = VI.SQUARESIZE
    Private m_strName As String = String.Empty
    Private m_DisplayMotion As Boolean = VI.DISPLAYMOTION
    ''' <summary>
    ''' Unlike the other settings, this one has no default and is never read from or written to the
    ''' database here.
    ''' </summary>
    Private m_DisplayMotionLabel As Boolean
    ''' <summary>
    ''' Holds the last error from DB.ex or a caught exception; it is set on failure and never
    ''' cleared on success.
    ''' </summary>
    Private m_Ex As Exception

    Public Property DisplayMotion() As Boolean
        Get
            Return m_DisplayMotion
        End Get
        Set(ByVal Value As Boolean)
            m_DisplayMotion = Value
        End Set
    End Property
    Public Property DisplayMotionLabel() As Boolean
        Get
            Return m_DisplayMotionLabel
        End Get
        Set(ByVal Value As Boolean)
            m_DisplayMotionLabel = Value
        End Set
    End Property
    Public Property MotionTag() As String
        Get
            Return m_strName
        End Get
        Set(ByVal Value As String)
            m_strName = Value
        End Set
    End Property
    Public Property SquareSize As Short
        Get
            Return m_SquareSize
        End Get
        Set(value As Short)
            m_SquareSize = value
        End Set
    End Property
    Public Property SampleInterval() As Short
        Get
            Return m_SampleInterval
        End Get
        Set(ByVal Value As Short)

            m_SampleInterval = Value

        End Set
    End Property
    Public Property PercentImageArea() As Short
        Get
            Return m_PercentImageArea
        End Get
        Set(ByVal Value As Short)

            m_PercentImageArea = Value

        End Set
    End Property
    Public Property Sensitivity() As Short
        Get
            Return m_Sensitivity
        End Get
        Set(ByVal Value As Short)

            m_Sensitivity = Value

        End Set
    End Property
    Public Function Load(ByVal CameraID As Long, Optional connstring As String = "") As Boolean

        Dim adoRes As SqlDataReader
        ' Returns False both when the query fails and when the camera has no row; only the first
        ' row is read.
        Load = False
        Dim sqllocal As String = "sp_Camera_MotionSetting_Get " & CameraID
        adoRes = DB.VIExecuteReader(sqllocal, connstring)
        If Not adoRes Is Nothing Then
            ' The Finally closes the reader even when a column is null or fails conversion, but
            ' that exception still reaches the caller.
            Try
            If adoRes.Read Then
                m_CameraID = CInt(CameraID)
                m_PercentImageArea = CShort(adoRes("PercentImageArea"))
                m_Sensitivity = CShort(adoRes("Sensitivity"))
                m_SampleInterval = CShort(adoRes("SampleInterval"))
                m_SquareSize = CShort(adoRes("SquareSize"))
                m_DisplayMotion = CBool(adoRes("DisplayMotion"))
                ' m_CameraID is set only after a row is read, so a camera without settings leaves
                ' the previous ID in place for AutoUpdate.
                m_strName = CStr(adoRes("MotionTag"))
                Load = True
            End If
            Finally
                adoRes.Close()
            End Try
            adoRes = Nothing
        Else
            m_Ex = DB.ex


        End If
    End Function
    Public Function LoadNew(ByVal CameraID As Long, Optional connstring As String = "") As Boolean

        Dim adoRes As SqlDataReader
        LoadNew = False
        ' Uses the same column mapping as Load but calls the _New procedure. Exceptions are caught
        ' and stored in m_Ex, and the method returns False instead of throwing.
        Dim sqllocal As String = "sp_Camera_MotionSetting_Get_New " & CameraID
        adoRes = DB.VIExecuteReader(sqllocal, connstring)
        Try
            If Not adoRes Is Nothing Then
                If adoRes.Read Then
                    m_CameraID = CInt(CameraID)
                    m_PercentImageArea = CShort(adoRes("PercentImageArea"))
                    m_Sensitivity = CShort(adoRes("Sensitivity"))
                    m_SampleInterval = CShort(adoRes("SampleInterval"))
                    m_SquareSize = CShort(adoRes("SquareSize"))
                    m_DisplayMotion = CBool(adoRes("DisplayMotion"))
                    m_strName = CStr(adoRes("MotionTag"))
                    LoadNew = True
                End If
                adoRes.Close()
                adoRes = Nothing
            Else
                m_Ex = DB.ex


            End If
        Catch ex As Exception
            m_Ex = ex
            ' An exception from Read or from a conversion skips the Close inside the Try, so the
            ' reader is closed here.
            If Not adoRes Is Nothing Then adoRes.Close()
        End Try
    End Function
    Public Function AutoUpdate(Optional connstring As String = "") As Boolean
        AutoUpdate = False
        ' Sends the current fields for m_CameraID, with the Boolean as 1 or 0. For example, ID 3,
        ' values 10, 5, 2, 8 and DisplayMotion True give "...Update_New 3, 10, 5, 2, 8, 1".
        ' MotionTag is not sent.
        Dim sqllocal As String = "sp_Camera_MotionSetting_Update_New " & m_CameraID & ", " & m_PercentImageArea & ", " & m_Sensitivity & ", " & m_SampleInterval & ", " & m_SquareSize & ", " & IIf(m_DisplayMotion, 1, 0)
        If DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring) Then
            AutoUpdate = True
        Else
            m_Ex = DB.ex
        End If
    End Function

    Public Function Update(ByVal CameraId As Integer, ByVal PercentImageArea As Short, ByVal Sensitivity As Short, ByVal SampleInterval As Short, Optional connstring As String = "") As Boolean
        Dim sqllocal As String
        Update = False
        ' Only area, sensitivity and interval are sent, so square size and the display flag keep
        ' their current field values.
        sqllocal = "sp_Camera_MotionSetting_Update " & CameraId & ", " & PercentImageArea & ", " & Sensitivity & ", " & SampleInterval
        If DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring) Then
            Update = True
            ' Fields change only after the database call succeeds, and m_CameraID is not taken
            ' from CameraId.
            m_Sensitivity = Sensitivity
            m_PercentImageArea = PercentImageArea
            m_SampleInterval = SampleInterval
        Else
            m_Ex = DB.ex
        End If
    End Function
    Public Function UpdateNew(ByVal CameraId As Integer, ByVal PercentImageArea As Short, ByVal Sensitivity As Short, ByVal SampleInterval As Short, ByVal lsquareSize As Short, ByVal lDisplayMotion As Boolean, ByVal strName As String, Optional connstring As String = "") As Boolean
        Dim sqllocal As String
        UpdateNew = False
        ' strName is not part of the command; it is only stored locally after success, so this
        ' call does not persist MotionTag.
        sqllocal = "sp_Camera_MotionSetting_Update_New " & CameraId & ", " & PercentImageArea & ", " & Sensitivity & ", " & SampleInterval & ", " & lsquareSize & ", " & IIf(lDisplayMotion, 1, 0)
        If DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring) Then
            UpdateNew = True
            m_Sensitivity = Sensitivity
            m_PercentImageArea = PercentImageArea
            m_SampleInterval = SampleInterval
            m_SquareSize = lsquareSize
            m_DisplayMotion = lDisplayMotion
            m_strName = strName
        Else
            m_Ex = DB.ex
        End If
    End Function

    Public Function Add(ByVal CameraID As Long, ByVal PercentImageArea As Short, ByVal Sensitivity As Short, ByVal SampleInterval As Short, Optional connstring As String = "") As Boolean
        Add = False
        Dim sqllocal As String
        ' Inserts only the first four settings. On success the object is bound to CameraID, so a
        ' later AutoUpdate targets that camera.
        sqllocal = "sp_Camera_MotionSetting_Insert " & CameraID & ", " & PercentImageArea & ", " & Sensitivity & ", " & SampleInterval
        If DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring) Then
            Add = True
            m_CameraID = CInt(CameraID)
            m_PercentImageArea = PercentImageArea
            m_Sensitivity = Sensitivity
            m_SampleInterval = SampleInterval
        Else
            m_Ex = DB.ex
        End If

    End Function
    Public Function AddNew(ByVal CameraID As Long, ByVal PercentImageArea As Short, ByVal Sensitivity As Short, ByVal SampleInterval As Short, ByVal SquareSize As Short, ByVal lDisplayMotion As Boolean, Optional connstring As String = "") As Boolean
        AddNew = False
        Dim sqllocal As String
        ' Works like Add but also sends square size and the display flag as 1 or 0; the tag is
        ' left unchanged.
        sqllocal = "sp_Camera_MotionSetting_Insert_New " & CameraID & ", " & PercentImageArea & ", " & Sensitivity & ", " & SampleInterval & ", " & SquareSize & ", " & IIf(lDisplayMotion, 1, 0)
        If DB.VIExecuteSQL(sqllocal, CommandType.Text, connstring) Then
            AddNew = True
            m_CameraID = CInt(CameraID)
            m_PercentImageArea = PercentImageArea
            m_Sensitivity = Sensitivity
            m_SampleInterval = SampleInterval
            m_SquareSize = SquareSize
            m_DisplayMotion = lDisplayMotion
        Else
            m_Ex = DB.ex
        End If

    End Function
End Class
