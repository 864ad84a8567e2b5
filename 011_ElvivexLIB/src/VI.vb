Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.SqlClient

''' <summary>
''' ElviVex.Management.VI with the calls the station programs add.
''' </summary>
Public Class VI
    Inherits ElviVex.Management.VI

    ''' <summary>
    ''' The connection string stored under this name in the current VIConfig source (decrypted
    ''' when DB.bEncrypt is set), with its connect timeout set to timeout seconds. Nothing when
    ''' none is stored.
    ''' </summary>
    Public Shared Function GetConnectionString(ByVal name As String, ByVal timeout As Integer) As String
        Dim strConn As String = VIConfig.VIGetConfigureValue(name)
        If strConn Is Nothing Then Return Nothing
        If ElviVex.Management.DB.bEncrypt Then strConn = ElviVex.Management.Crypto.DecryptString(strConn)
        Dim csb As New SqlConnectionStringBuilder(strConn)
        csb.ConnectTimeout = timeout
        Return csb.ConnectionString
    End Function

    ''' <summary>
    ''' A serialized RequestHeaderObj carrying the command, the sender and item, ready for
    ''' SendRemoteRequest.
    ''' </summary>
    Public Shared Function SetRequestHeaderObj(ByVal client As VITypes.ClientType, ByVal command As VITypes.CommandCodes, ByVal user As String, ByVal password As String, ByVal iParameter As Integer, ByVal item As Object) As Byte()
        Dim rh As New RequestHeaderObj
        rh.CommandCode = command
        rh.ClientType = client
        rh.UserName = user
        rh.Password = password
        rh.IntParameter = iParameter
        rh.Item = item
        Return ElviVex.Management.ClassToStream.SerializeToArray(rh)
    End Function

    ''' <summary>
    ''' Sends bytes already serialized and waits for no answer. Errors are swallowed, as in the
    ''' RequestHeader form.
    ''' </summary>
    Public Overloads Shared Sub SendRemoteRequest(ByVal IPAddr As String, ByVal request As Byte(), ByVal CMDPort As Integer)
        Try
            Dim addr As IPAddress = Dns.Resolve(IPAddr).AddressList(m_iCardIndex)
            Using sender As New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                sender.Connect(New IPEndPoint(addr, CMDPort))
                sender.Send(request)
                sender.Shutdown(SocketShutdown.Both)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empties the user's temporary folder, TEMP\ElviVex\userID. Files in use stay.
    ''' </summary>
    Public Shared Sub DeleteTempFiles(ByVal userID As Integer)
        Dim folder As String = Path.Combine(Path.Combine(Path.GetTempPath(), "ElviVex"), userID.ToString())
        If Not Directory.Exists(folder) Then Return
        For Each f As String In Directory.GetFiles(folder, "*", SearchOption.AllDirectories)
            Try
                File.Delete(f)
            Catch ex As Exception
            End Try
        Next
    End Sub

End Class
