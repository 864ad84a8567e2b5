' Holds the serial PTZ control settings for one camera: address, COM port, baud rate, PTZ type and
' its short description. The constructor fills sentinel defaults. Load then overwrites every field
' from the first row returned by usp_PTZ_Settings_Get for a camera ID. The caller checks Load's
' Boolean result to tell loaded settings from the defaults.
Imports System.Data.SqlClient
Imports ElviVex.Management.DB
Public Class PTZSetting

#Region "Variables"
    Private m_PTZAddress As Integer
    Private m_COMPort As Integer
    Private m_PTZType As Integer
    Private m_TypeBriefDesc As String
    Private m_CameraID As Integer
    Private m_BaudRate As Integer
#End Region

#Region "Properties"
    Public Property BaudRate() As Integer
        Get
            Return m_BaudRate
        End Get
        Set(ByVal value As Integer)
            m_BaudRate = value
        End Set
    End Property

    Public Property TypeBriefDesc() As String
        Get
            Return m_TypeBriefDesc
        End Get
        Set(ByVal value As String)
            m_TypeBriefDesc = value
        End Set
    End Property

    Public Property PTZType() As Integer
        Get
            Return m_PTZType
        End Get
        Set(ByVal value As Integer)
            m_PTZType = value
        End Set
    End Property

    Public Property CameraID() As Integer
        Get
            Return m_CameraID
        End Get
        Set(ByVal value As Integer)
            m_CameraID = value
        End Set
    End Property

    Public Property COMPort() As Integer
        Get
            Return m_COMPort
        End Get
        Set(ByVal value As Integer)
            m_COMPort = value
        End Set
    End Property
    Public Property PTZAddress() As Integer
        Get
            Return m_PTZAddress
        End Get
        Set(ByVal value As Integer)
            m_PTZAddress = value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when a row was read. If the reader is Nothing or has no rows, every field
    ''' keeps its earlier value (the constructor defaults on a new object) and False is returned.
    ''' strDB is passed straight to VIExecuteReader.
    ''' </summary>
    Public Overridable Function Load(ByVal CameraID As Integer, Optional ByVal strDB As String = "") As Boolean
        Dim rval As Boolean = False
        Dim strSql As String
        Dim RS As SqlDataReader
        strSql = "usp_PTZ_Settings_Get " & CameraID
        RS = VIExecuteReader(strSql, strDB)
        ' A Nothing reader is treated the same as an empty result, not as an error.
        If Not RS Is Nothing Then
            If RS.Read Then
                ' Each column is assigned through implicit conversion, so every named column must
                ' be present in the row and must hold a value of a compatible type.
                m_PTZAddress = RS.Item("PTZAddress")
                m_CameraID = RS.Item("CameraID")
                m_COMPort = RS.Item("COMPort")
                m_BaudRate = RS.Item("BaudRate")
                m_PTZType = RS.Item("PTZType")
                m_TypeBriefDesc = RS.Item("BriefDesc")
                rval = True
            End If
            ' The reader is closed on both the row and no-row paths; only the first row is ever
            ' consumed.
            RS.Close()
            RS = Nothing
        End If
        Return rval
    End Function
#End Region
    ''' <summary>
    ''' -1 marks the address, camera, port and type as not yet loaded. The baud rate starts at 9600
    ''' and the description starts empty, so callers see usable values even when Load returns False.
    ''' </summary>
    Sub New()

        m_PTZAddress = -1
        m_CameraID = -1
        m_COMPort = -1
        m_PTZType = -1
        m_BaudRate = 9600
        m_TypeBriefDesc = String.Empty
    End Sub
End Class
