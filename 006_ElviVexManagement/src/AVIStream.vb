' Downloads one remote file over TCP into a local file and exposes progress that callers can poll.
' AVIFolder is a display item that pairs a folder path with the host address and port it lives on.
' An AVIStream is built with the endpoint and file names, and Stream then runs the whole transfer
' synchronously: it resolves the host, sends a serialized FileDownload request, reads an 8-byte
' length followed by the file bytes, and writes those bytes out. Busy, CurrentIndex, FileSize and
' HaveError report the transfer state while Stream runs, and Close only clears the loop flag.
Imports System.Net
Imports System.Net.Sockets
Imports System.IO
Public Class AVIFolder
    Public FullPath As String
    Public DisplayPath As String
    Public IPAddress As String
    Public Port As Integer

    ''' <summary>
    ''' List controls show items through ToString, so an AVIFolder appears as its DisplayPath rather
    ''' than its FullPath.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return DisplayPath
    End Function
End Class
Public Class AVIStream
    Dim m_RemoteIP As String
    Dim m_RemotePort As Integer
    Dim m_RemoteFN As String
    Dim m_DisplayFN As String
    Dim m_LocalFN As String
    Dim m_FileSize As Long
    Dim m_CurrentIndex As Long
    Dim m_Busy As Boolean
    Dim m_DoIt As Boolean
    Dim m_HaveError As Boolean
    Dim m_ErrorMessage As String


    Dim m_UID As String

    Public Sub New(ByVal lRemoteIP As String, ByVal lRemotePort As Integer, ByVal lRemoteFN As String, ByVal lLocalFN As String, ByVal lDisplayFN As String)
        m_RemoteIP = lRemoteIP
        m_RemotePort = lRemotePort
        m_RemoteFN = lRemoteFN
        m_DisplayFN = lDisplayFN
        m_LocalFN = lLocalFN
        m_CurrentIndex = 0
        m_FileSize = 0
        ' Busy starts True at construction rather than when Stream begins, so a caller that polls
        ' before Stream runs already sees the transfer as pending.
        m_Busy = True
        m_DoIt = False
        m_HaveError = False
    End Sub
    Public ReadOnly Property HaveError() As Boolean
        Get
            Return m_HaveError
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return m_ErrorMessage
        End Get
    End Property
    Public ReadOnly Property LocalFN() As String
        Get
            Return m_LocalFN
        End Get
    End Property
    Public ReadOnly Property DisplayFN() As String
        Get
            Return m_DisplayFN
        End Get
    End Property

    Public ReadOnly Property Busy() As Boolean
        Get
            Return m_Busy
        End Get
    End Property

    Public ReadOnly Property FileSize() As Long
        Get
            Return m_FileSize
        End Get
    End Property
    Public ReadOnly Property CurrentIndex() As Long
        Get
            Return m_CurrentIndex
        End Get
    End Property

    ''' <summary>
    ''' Callers set and read this value; nothing in this class uses it.
    ''' </summary>
    Public Property Session() As String
        Get
            Return m_UID
        End Get
        Set(ByVal value As String)
            m_UID = value
        End Set
    End Property

    ''' <summary>
    ''' Clears only the flag that the receive loop tests between Receive calls. A Receive already
    ''' blocked waiting for data is not interrupted, and the socket stays open until Stream's
    ''' Finally closes it.
    ''' </summary>
    Public Sub Close()
        m_DoIt = False
    End Sub

    ''' <summary>
    ''' Returns only after the server closes the connection, Close is observed, or an exception is
    ''' caught. Failures are reported through HaveError and ErrorMessage rather than thrown.
    ''' </summary>
    Public Sub Stream()
        Dim requestHead As New RequestHeader
        Dim bw As BinaryWriter = Nothing
        Dim fs As FileStream = Nothing
        Dim ipAd As IPAddress
        Dim he As IPHostEntry

        ' Specify remote endpoint
        Dim re As IPEndPoint
        Dim s As Socket = Nothing

        requestHead.FileName = m_RemoteFN
        requestHead.CommandCode = CommandCodes.FileDownload

        m_DoIt = True
        ' Reset so that a repeated Stream call does not report an earlier failure.
        m_HaveError = False

        Dim FirstByteFlag As Boolean
        FirstByteFlag = True
        Try
            he = Dns.Resolve(m_RemoteIP)

            'try to use another card, in your PC, to make a connection!!!
            ipAd = he.AddressList(m_iCardIndex)

            re = New IPEndPoint(ipAd, m_RemotePort)
            s = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            s.Connect(re)

            ' Send request object (returns immediately)
            Dim requestStream As Byte() = ClassToStream.SerializeToArray(requestHead)
            Dim bytesSent As Integer = s.Send(requestStream)

            Dim byteReceived As Integer
            byteReceived = 1


            ' Server will respond with file length (first 8 bytes)
            m_CurrentIndex = 0
            Dim buf(8192) As Byte
            Dim hdrLen As Integer = 0

            ' The loop's end is not tied to FileSize. It stops when Receive returns 0, meaning the
            ' peer closed, or when m_DoIt is cleared.
            While (byteReceived > 0) And m_DoIt
                ' Receive file contents
                ' Note: No guarantee that requested # of bytes will be returned.
                byteReceived = s.Receive(buf, hdrLen, buf.Length - hdrLen, SocketFlags.None)

                If byteReceived > 0 Then
                    ' While the 8-byte length is incomplete, hdrLen holds the bytes gathered so
                    ' far and the next Receive appends after them. For example, a first Receive of
                    ' 5 bytes leaves hdrLen at 5, and a second Receive of 10 makes byteReceived
                    ' 15.
                    If FirstByteFlag Then
                        byteReceived += hdrLen
                        hdrLen = byteReceived
                    End If
                    ' The reply begins with the file length as an 8-byte Int64. The local file is
                    ' created once at least 8 bytes have arrived. The length is then stripped
                    ' and the remaining data moved to the front. A full first chunk of 8193 bytes
                    ' leaves 8185 data bytes.
                    If FirstByteFlag And byteReceived >= 8 Then
                        ' The local file is created only after the length is complete, so a
                        ' connection that closes earlier creates no file. FileMode.Create
                        ' overwrites any existing file.
                        fs = New FileStream(m_LocalFN, FileMode.Create)
                        bw = New BinaryWriter(fs)

                        ' Save file length (first 8 bytes)
                        m_FileSize = BitConverter.ToInt64(buf, 0)
                        Array.Copy(buf, 8, buf, 0, buf.Length - 8)
                        hdrLen = 8
                        FirstByteFlag = False
                    End If
                    ' Continuing that example, 15 - 8 = 7 data bytes are written. hdrLen then
                    ' drops to 0, so later chunks are written whole from the start of buf.
                    If Not FirstByteFlag Then
                        bw.Write(buf, 0, byteReceived - hdrLen)
                        m_CurrentIndex += byteReceived - hdrLen
                        hdrLen = 0
                    End If
                End If
            End While
        Catch ex As Exception
            m_HaveError = True
            m_ErrorMessage = ex.Message

        Finally
            ' Cleanup
            Try
                m_DoIt = False

                If fs IsNot Nothing Then
                    fs.Close()
                End If
                If bw IsNot Nothing Then
                    bw.Close()
                End If

            Catch ex As Exception
                'DO NOTHING
            End Try
            ' The socket cleanup has its own Try, so an error while closing the file still lets
            ' the socket close.
            Try
                If s IsNot Nothing Then
                    If s.Connected Then s.Shutdown(SocketShutdown.Both)
                    s.Close()
                    s = Nothing
                End If
            Catch ex As Exception
                'DO NOTHING
            End Try
            ' Busy turns False after the file and socket are closed.
            m_Busy = False
        End Try
    End Sub

End Class
