' Holds one camera preset's identity (its ID, server, camera number, preset number and name). The
' only database action is deleting the preset's own row through a stored-procedure call. ToString
' returns the name, so list controls that show objects display the preset name.
Imports System.Data.SqlClient
Imports ElviVex.Management.DB
Public Class PTZPreset
    Private m_ID As Integer
    Private m_ServerID As Integer
    Private m_CameraNumber As Integer
    Private m_PresetNumber As Integer
    Private m_PresetName As String

    Sub New()
    End Sub

    Public Property PresetName() As String
        Get
            Return m_PresetName
        End Get
        Set(ByVal value As String)
            m_PresetName = value
        End Set
    End Property
    Public Property PresetNumber() As Integer
        Get
            Return m_PresetNumber
        End Get
        Set(ByVal value As Integer)
            m_PresetNumber = value
        End Set
    End Property
    Public Property CameraNumber() As Integer
        Get
            Return m_CameraNumber
        End Get
        Set(ByVal value As Integer)
            m_CameraNumber = value
        End Set
    End Property
    Public Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal value As Integer)
            m_ServerID = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return m_ID
        End Get
        Set(ByVal value As Integer)
            m_ID = value
        End Set
    End Property

    Public Sub DestroyMySelfFromDB()
        ' The ID is appended to the command text as a number, so the call acts on whatever m_ID
        ' holds at the time; that is 0 if ID was never set.
        Dim s As String = "sp_PTZPreset_delete " & m_ID
        DB.VIExecuteSQL(s, CommandType.Text, "")
    End Sub

    Public Overrides Function ToString() As String
        ' Returns Nothing when PresetName was never set.
        Return m_PresetName
    End Function
End Class
