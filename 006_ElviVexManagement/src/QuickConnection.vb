' Sends one serialized RequestHeader over TCP and collects the reply bytes until the remote side
' closes the connection. The instance form resolves the endpoint once in its constructor (port
' 11111 by default) and opens a fresh socket for each request, closing it before and after. The
' Shared form resolves and connects on every call. Both pick the address at index VI.m_iCardIndex
' from the DNS results, and both return Nothing when the exchange fails.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Public Class QuickConnection
    Private m_ipHostInfo As IPHostEntry
    Private m_ipAddress As IPAddress
    Private m_remoteEP As IPEndPoint
    Private m_senderSocket As Socket

    ''' <summary>
    ''' Resolution errors are swallowed and leave m_remoteEP as Nothing. The later Connect then
    ''' fails inside the request's Try, and the request returns Nothing.
    ''' </summary>
    Sub New(ByVal strIP As String, Optional ByVal CMDPort As Integer = 11111)
        Try
            m_ipHostInfo = Dns.Resolve(strIP)
            m_ipAddress = m_ipHostInfo.AddressList(VI.m_iCardIndex)
            m_remoteEP = New IPEndPoint(m_ipAddress, CMDPort)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Shutdown errors are ignored so Close still runs. The Finally block resets the field even if
    ''' Close throws.
    ''' </summary>
    Public Sub Close()
        If Not m_senderSocket Is Nothing Then
            Try
                Try
                    m_senderSocket.Shutdown(SocketShutdown.Both)
                Catch ex As Exception
                End Try
                m_senderSocket.Close()
            Catch ex As Exception
            Finally
                m_senderSocket = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Unlike the instance form, name resolution here runs outside the Try, so DNS and index errors
    ''' reach the caller instead of returning Nothing.
    ''' </summary>
    Public Shared Function GeneralSocketRequest(ByVal request As RequestHeader, ByVal strIP As String, ByVal CMDPort As Integer) As Byte()
        Dim ipHostInfo As IPHostEntry = Dns.Resolve(strIP)
        Dim ipAddress As IPAddress = ipHostInfo.AddressList(VI.m_iCardIndex)
        Dim remoteEP As IPEndPoint = New IPEndPoint(ipAddress, CMDPort)
        Dim senderSocket As Socket
        Dim bytesSent As Integer
        Dim bytesRec As Integer
        Dim totalBytesRead As Integer
        Dim newRecBuffer As Byte()
        Dim recBuffer As Byte()

        Try
            senderSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            senderSocket.Connect(remoteEP)

            Dim msg As [Byte]() = ClassToStream.SerializeToArray(request)

            bytesSent = senderSocket.Send(msg)

            ' bytesSent is reused as the received count. Setting it to any positive value lets the
            ' loop start.
            bytesSent = 5

            ' Receive returns 0 only when the peer closes its sending side, so the server must
            ' close the connection after its reply or this loop keeps waiting.
            While bytesSent > 0
                ' The VB bound 8192 gives a 8193-byte buffer.
                ReDim recBuffer(8192)
                bytesSent = senderSocket.Receive(recBuffer)

                If bytesSent > 0 Then
                    ' The result grows to exactly the bytes received so far. For example, a chunk
                    ' of 8193 followed by one of 100 gives 8293 bytes.
                    ReDim Preserve newRecBuffer(totalBytesRead + bytesSent - 1)
                    Array.Copy(recBuffer, 0, newRecBuffer, totalBytesRead, bytesSent)
                    totalBytesRead += bytesSent
                End If
            End While
        Catch ex As Exception
            ' Any failure discards data already received and returns Nothing. A reply with no
            ' bytes also leaves the result as Nothing.
            newRecBuffer = Nothing
        End Try

        ' The socket is Nothing here if its constructor threw.
        If Not senderSocket Is Nothing Then
            Try
                If senderSocket.Connected Then senderSocket.Shutdown(SocketShutdown.Both)
                senderSocket.Close()
            Catch ex As Exception
            End Try
        End If

        Return newRecBuffer
    End Function

    ''' <summary>
    ''' Any socket left from an earlier request is closed first, so each call runs on a new
    ''' connection.
    ''' </summary>
    Public Function GeneralSocketRequest(ByVal request As RequestHeader) As Byte()
        Close()
        Dim bytesSent As Integer
        Dim bytesRec As Integer
        Dim totalBytesRead As Integer
        Dim newRecBuffer As Byte()
        Dim recBuffer As Byte()

        Try
            m_senderSocket = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)

            m_senderSocket.Connect(m_remoteEP)

            Dim msg As [Byte]() = ClassToStream.SerializeToArray(request)

            bytesSent = m_senderSocket.Send(msg)

            bytesSent = 5

            While bytesSent > 0
                ReDim recBuffer(8192)
                bytesSent = m_senderSocket.Receive(recBuffer)

                If bytesSent > 0 Then
                    ReDim Preserve newRecBuffer(totalBytesRead + bytesSent - 1)
                    Array.Copy(recBuffer, 0, newRecBuffer, totalBytesRead, bytesSent)
                    totalBytesRead += bytesSent
                End If
            End While
        Catch ex As Exception
            newRecBuffer = Nothing
        End Try

        ' The socket is closed after every request, including failed ones, and is never reused.
        Close()

        Return newRecBuffer
    End Function


End Class
