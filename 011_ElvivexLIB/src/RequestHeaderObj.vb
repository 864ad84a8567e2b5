''' <summary>
''' A command-channel request that also carries the sender's client type and login and one
''' object (for example a ServerEventItem). VI.SetRequestHeaderObj builds and serializes it.
''' </summary>
<Serializable()> _
Public Class RequestHeaderObj
    Inherits ElviVex.Management.RequestHeader

    Public ClientType As VITypes.ClientType
    Public UserName As String
    Public Password As String
    Public IntParameter As Integer
    Public Item As Object

End Class
