''' <summary>
''' Gives streams to cameras.
''' </summary>
Public Class Board

    ''' <summary>
    ''' A stream to the camera's video server, whose address and command port come from its
    ''' server record (IPAddress, DefaultPort). Nothing when that record cannot be loaded.
    ''' </summary>
    Public Shared Function GetStream(ByVal cam As Camera) As VIStream
        Dim srv As New ElviVex.Management.Server
        srv.ConnectionString = If(SQLDB.glbConnectionString, "")
        If Not srv.Load(cam.ServerID) Then Return Nothing
        Return New VIStream(cam, srv.IPAddress, CInt(srv.DefaultPort))
    End Function

End Class
