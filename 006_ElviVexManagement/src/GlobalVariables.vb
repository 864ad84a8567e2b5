''' <summary>
''' Options shared by every VIUser. BypassSecurity follows the same registry value as User: only
''' "1" turns it on.
''' </summary>
Public Class GlobalVariables
    Private m_BypassSecurity As Boolean = False

    Public Sub New(ByVal connStr As String)
    End Sub

    Public ReadOnly Property BypassSecurity() As Boolean
        Get
            Return m_BypassSecurity
        End Get
    End Property

    Public Sub Load(ByVal connStr As String)
        m_BypassSecurity = (VIGetRegistryValue("BypassSecurity") = "1")
    End Sub
End Class

''' <summary>
''' One user's rights on one camera (CameraNumber; for IP cameras the CameraID).
''' </summary>
Public Class VIPermission
    Public PermissionID As Integer
    Public UserID As Integer
    Public ServerID As Integer
    Public CameraNumber As Integer
    Public CameraName As String = String.Empty
    Public AllowViewing As Boolean = False
    Public AllowPTZ As Boolean = False
    Public AllowPlayback As Boolean = False
End Class

Public Class VIPublic
    ''' <summary>
    ''' Added to an IP server's ID wherever IP and analogue server IDs share one numbering.
    ''' </summary>
    Public Const IPServerOffset As Integer = 1000
End Class
