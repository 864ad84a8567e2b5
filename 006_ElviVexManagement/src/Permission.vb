' Loads a user's rights on one server (admin, recording, viewing and playback) from the first row
' of sp_User_Permission_Get. Every flag starts False, so a missing row leaves every right denied.
' When DB returns no reader, the error is exposed through Ex. The parameterless constructor builds
' an all-False object whose flags are then set through the properties.
Imports ElviVex
Imports System.Data.SqlClient
Friend Class Permission
    Private m_IsAdmin As Boolean = False
    Private m_AllowRecording As Boolean = False
    Private m_AllowViewing As Boolean = False
    Private m_AllowPlayback As Boolean = False
    Private m_ServerID As Integer
    Private m_ex As Exception
    Private m_UserID As Integer
    ReadOnly Property Ex() As Exception
        Get
            Return m_ex
        End Get
    End Property
    Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property
    Property AllowPlayback() As Boolean
        Get
            Return m_AllowPlayback
        End Get
        Set(ByVal Value As Boolean)
            m_AllowPlayback = Value
        End Set
    End Property
    Property AllowRecording() As Boolean
        Get
            Return m_AllowRecording
        End Get
        Set(ByVal Value As Boolean)
            m_AllowRecording = Value
        End Set
    End Property
    Property AllowViewing() As Boolean
        Get
            Return m_AllowViewing
        End Get
        Set(ByVal Value As Boolean)
            m_AllowViewing = Value
        End Set
    End Property

    Property IsAdmin() As Boolean
        Get
            Return m_IsAdmin
        End Get
        Set(ByVal Value As Boolean)
            m_IsAdmin = Value
        End Set
    End Property
    Sub New(ByVal UserID As Integer, ByVal ServerID As Integer)
        Dim adoRes As SqlDataReader
        Dim sqllocal As String
        sqllocal = "sp_User_Permission_Get " & UserID & ", " & ServerID
        ' Unlike the other loaders here, this one lets the caller pick no connection string; it
        ' always passes an empty one.
        adoRes = DB.VIExecuteReader(sqllocal, "")
        If Not adoRes Is Nothing Then
            If adoRes.Read Then
                ' UserID and ServerID are stored only when a row exists; otherwise ServerID stays
                ' 0.
                m_UserID = UserID
                m_ServerID = ServerID
                m_AllowPlayback = CBool(adoRes("AllowPlayBack"))
                m_AllowRecording = CBool(adoRes("AllowRecording"))
                m_AllowViewing = CBool(adoRes("AllowViewing"))
                m_IsAdmin = CBool(adoRes("IsAdmin"))
            End If
            adoRes.Close()
            adoRes = Nothing
            ' Returning here skips the error capture below, so Ex stays Nothing whenever a reader
            ' came back, even one with no row.
            Return
        End If
        m_ex = DB.ex
    End Sub
    Sub New()
    End Sub
End Class
