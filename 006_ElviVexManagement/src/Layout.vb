' Represents one camera layout and its database record. Load reads the layout's name and server by
' ID, and LoadData fills the same fields from values the caller already has. Add inserts a new
' layout and keeps the ID that the insert returns. AddCamera links a camera to a layout that
' already has an ID. Cameras reads the layout's cameras on first access and caches them. When a
' database call returns no reader, the error from DB.ex is kept in Ex and nothing is thrown.
Imports System.Data.SqlClient

Public Class Layout

    Dim m_UserID As Long
    Dim m_LayoutID As Long
    Dim m_LayoutName As String
    ''' <summary>
    ''' Holds the last failure taken from DB.ex; a later successful call does not clear it.
    ''' </summary>
    Dim m_Ex As Exception
    Dim m_Cameras As Cameras
    Dim m_IsDefault As Boolean
    Dim m_ServerID As Integer

    Public ReadOnly Property Ex() As Exception
        Get
            Return m_Ex
        End Get
    End Property

    Public ReadOnly Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
    End Property

    Public ReadOnly Property Cameras() As Cameras
        Get
            ' The cache is set only when a reader comes back. After a failed read the property
            ' returns Nothing and the next access queries again. Each row is loaded as a Camera by
            ' its CameraID, and only cameras that load and are Active are kept. A row whose load
            ' throws is skipped, and the loop moves on.
            If m_Cameras Is Nothing Then
                Dim rd As SqlDataReader
                Dim sSQL As String = "sp_SYS_Layout_Cameras_Get " & m_LayoutID
                rd = DB.VIExecuteReader(sSQL, "")
                If rd IsNot Nothing Then
                    m_Cameras = New Cameras
                    Do While rd.Read
                        Try
                            Dim c As Camera
                            c = New Camera
                            If c.Load(0, 0, nzero(rd("CameraID"))) Then
                                If c.Active Then
                                    m_Cameras.Add(c)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Loop
                    rd.Close()
                    rd = Nothing
                    Return m_Cameras
                Else
                    m_Ex = DB.ex
                End If
            Else
                Return m_Cameras
            End If
            Return Nothing
        End Get
    End Property

    Public Property UserID() As Long
        Get
            Return m_UserID
        End Get
        Set(ByVal value As Long)
            m_UserID = value
        End Set
    End Property


    Public ReadOnly Property LayoutID() As Long
        Get
            Return m_LayoutID
        End Get
    End Property

    Public Property LayoutName() As String
        Get
            Return m_LayoutName
        End Get
        Set(ByVal value As String)
            m_LayoutName = value
        End Set
    End Property

    ''' <summary>
    ''' Makes no database call and always returns True. Cameras later loads against the lid given
    ''' here.
    ''' </summary>
    Public Function LoadData(ByVal lid As Integer, ByVal LayoutName As String, Optional ByVal ServerID As Integer = 0) As Boolean
        Dim bReturn As Boolean = False
        m_LayoutID = lid
        m_LayoutName = LayoutName
        m_ServerID = ServerID
        bReturn = True
        Return bReturn
    End Function

    ''' <summary>
    ''' A missing row returns False and leaves every field as it was. The ID is stored only when a
    ''' row is found.
    ''' </summary>
    Public Function Load(ByVal lid As Integer) As Boolean
        Dim rd As SqlDataReader
        Dim sSQL As String = "sp_SYS_Layout_Get " & lid
        rd = DB.VIExecuteReader(sSQL, "")
        Dim bReturn As Boolean = False
        If rd IsNot Nothing Then
            If rd.Read Then
                m_LayoutID = lid
                m_LayoutName = nz(rd("LayoutName"), "")
                m_ServerID = nzero(rd("ServerID"))
                bReturn = True
            End If
            rd.Close()
            rd = Nothing
        Else
            m_Ex = DB.ex
        End If
        Return bReturn
    End Function

    Public Function Delete(Optional ByVal LayoutID As Object = 0) As Object
        Return False
    End Function

    Public Function Add(ByVal UserID As Integer, ByVal ServerID As Integer, ByVal LayoutName As String, Optional ByVal IsDefault As Boolean = False) As Boolean
        Dim bReturn As Boolean = False
        ' Quotes in the name are doubled and IsDefault becomes 1 or 0. For example, user 3, server
        ' 1, the name "Lobby's" and default give: sp_Sys_Layout_Insert 3, 1, 'Lobby''s', 1.
        Dim sSQL As String = "sp_Sys_Layout_Insert " & UserID & ", " & ServerID & ", '" & Replace(LayoutName, "'", "''") & "', " & IIf(IsDefault, 1, 0)
        Dim rd As SqlDataReader
        rd = DB.VIExecuteReader(sSQL, "")
        If rd IsNot Nothing Then
            If rd.Read Then
                m_UserID = UserID
                m_LayoutName = LayoutName
                m_IsDefault = IsDefault
                m_LayoutID = nzero(rd("LayoutID"))
                m_ServerID = ServerID
                bReturn = True
                ' A new layout starts with an empty camera cache, so Cameras will not query for
                ' it.
                m_Cameras = New Cameras
            End If
            rd.Close()
            rd = Nothing
        Else
            m_Ex = DB.ex
        End If
        Return bReturn
    End Function

    Public Function AddCamera(ByVal c As Camera) As Boolean
        ' Needs an ID from Load, LoadData or Add; otherwise the function returns its default,
        ' False. The camera is appended only to a cache that is already loaded, and without the
        ' Active check the loader applies. If the cache is not loaded yet, the next Cameras read
        ' fetches the camera from the database.
        If m_LayoutID > 0 Then
            Dim sSQL As String = "sp_SYS_Layout_Cameras_Insert " & m_LayoutID & ", " & c.CameraID
            If DB.VIExecuteSQL(sSQL, CommandType.Text, "") Then
                AddCamera = True
                If m_Cameras IsNot Nothing Then
                    m_Cameras.Add(c)
                End If
            End If
        End If
    End Function

End Class
