Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports ElviVex.Management

' 006 command channel (serialized RequestHeader over TCP) against the video-server stand-in,
' started in-process on a free 127.0.0.1 port.
Public Class ManagementChannelTests

    ''' <summary>
    ''' Up to 100 tries, 20 ms apart, for an exact line among the requests kept. The list is locked
    ''' because the server fills it from its own connections.
    ''' </summary>
    Private Shared Function Kept(vs As VideoServer.VideoServer, line As String) As Boolean
        For i As Integer = 1 To 100
            SyncLock vs.Received
                If vs.Received.Contains(line) Then Return True
            End SyncLock
            Threading.Thread.Sleep(20)
        Next
        Return False
    End Function

    <Fact>
    Public Sub RequestsAndAnswers()
        Dim vs As VideoServer.VideoServer = New VideoServer.VideoServer(0, Nothing).Start()
        Try
            ' For Ptz_Operation the camera number goes in FileName, the action in Parameter1 and
            ' the speed in FrameNumber, as the kept line shows.
            Dim ptz As New RequestHeader With {.CommandCode = CommandCodes.Ptz_Operation, .FileName = "5", .Parameter1 = "cmdPanLeft", .FrameNumber = 40}
            Assert.True(VI.StartClient("127.0.0.1", ptz, vs.Port))
            Assert.True(Kept(vs, "ptz camera=5 action=cmdPanLeft speed=40"))
            Dim ver As New RequestHeader With {.CommandCode = CommandCodes.ServerVersion}
            Dim version As String = Nothing
            ' All four ways of asking for the version must agree: the ByRef answer here, and the
            ' raw bytes from each GeneralSocketRequest variant decoded with ClassToStream.
            VI.SendReceiveRemoteRequest("127.0.0.1", ver, version, vs.Port)
            Assert.Equal(VideoServer.VideoServer.Version, version)
            Assert.Equal(version, ClassToStream.DeserializeObject(VI.GeneralSocketRequest("127.0.0.1", vs.Port, ver, True)))
            Assert.Equal(version, ClassToStream.DeserializeObject(QuickConnection.GeneralSocketRequest(ver, "127.0.0.1", vs.Port)))
            Assert.Equal(version, ClassToStream.DeserializeObject(New QuickConnection("127.0.0.1", vs.Port).GeneralSocketRequest(ver)))
            ' SendRemoteRequest waits for no answer. The server logs the request as a generic line
            ' with its command code as a number.
            VI.SendRemoteRequest("127.0.0.1", New RequestHeader With {.CommandCode = CommandCodes.Reload_Camera, .Parameter1 = "7"}, vs.Port)
            Assert.True(Kept(vs, "cmd 3 file= param=7 frame=0"))
        Finally
            vs.Stop()
        End Try
    End Sub

    ' Keeps the finalizer thread busy until Release is set, so that no finalizer closes a socket
    ' that a call left open.
    Private Class FinalizerHold
        Public Shared ReadOnly Started As New Threading.ManualResetEvent(False)
        Public Shared ReadOnly Release As New Threading.ManualResetEvent(False)
        ''' <summary>
        ''' Blocking in Finalize stalls the finalizer thread. Started tells the test that the block
        ''' is in place.
        ''' </summary>
        Protected Overrides Sub Finalize()
            Started.Set()
            Release.WaitOne()
        End Sub
    End Class

    ' True when the client has closed its end: the rest of the request and then the end arrive.
    Private Shared Function ClosedByClient(s As Socket) As Boolean
        ' With a 500 ms timeout, a client that keeps its end open causes a SocketException, which
        ' gives False. Receive returning 0 means the client closed.
        s.ReceiveTimeout = 500
        Dim b(1023) As Byte
        Try
            While s.Receive(b) > 0 : End While
            Return True
        Catch ex As SocketException
            Return False
        Finally
            s.Close()
        End Try
    End Function

    <Fact>
    Public Sub GeneralSocketRequestClosesItsSocket()
        ' The object is made inside a lambda so no local keeps it alive. The loop collects until
        ' its finalizer runs and blocks, at most 100 times.
        Dim make As Action = Sub() GC.KeepAlive(New FinalizerHold())
        For tries As Integer = 1 To 100
            make()
            GC.Collect()
            If FinalizerHold.Started.WaitOne(50) Then Exit For
        Next
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Try
            Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
            ' Answers on its own task: reads the request, sends three bytes and shuts its sending
            ' side so the client sees the end.
            Dim answer As Task(Of Socket) = Task.Run(
                Function()
                    Dim s As Socket = l.AcceptSocket()
                    s.Receive(New Byte(1023) {})
                    s.Send({1, 2, 3})
                    s.Shutdown(SocketShutdown.Send)
                    Return s
                End Function)
            Dim ver As New RequestHeader With {.CommandCode = CommandCodes.ServerVersion}
            ' With True the raw answer bytes come back. Finalizers are blocked, so ClosedByClient
            ' can pass only if GeneralSocketRequest closed the socket itself.
            Assert.Equal({1, 2, 3}, VI.GeneralSocketRequest("127.0.0.1", port, ver, True))
            Assert.True(ClosedByClient(answer.Result))
            ' With False the call returns Nothing and still has to close its connection, which is
            ' accepted here only after the call.
            Assert.Null(VI.GeneralSocketRequest("127.0.0.1", port, ver, False))
            Assert.True(ClosedByClient(l.AcceptSocket()))
        Finally
            l.Stop()
            ' Set in Finally, so the finalizer thread resumes even when an assert fails.
            FinalizerHold.Release.Set()
        End Try
    End Sub

    <Fact>
    Public Sub FileDownload()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "vs" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' Byte i holds i Mod 253, so any block written at the wrong offset gives different bytes.
        Dim data As Byte() = Enumerable.Range(0, 20000).Select(Function(i) CByte(i Mod 253)).ToArray()
        File.WriteAllBytes(Path.Combine(dir, "clip.avi"), data)
        Dim local As String = Path.Combine(dir, "local.avi")
        Dim vs As VideoServer.VideoServer = New VideoServer.VideoServer(0, dir).Start()
        Try
            ' Only the file name of the remote path matches a file in dir, the folder the server
            ' was created with.
            Dim s As New AVIStream("127.0.0.1", vs.Port, "D:\Data\cameras\5\clip.avi", local, "clip")
            s.Stream()
            Assert.False(s.HaveError Or s.Busy)
            ' FileSize and CurrentIndex both reach 20000 once the whole file has arrived.
            Assert.Equal({20000L, 20000L}, {s.FileSize, s.CurrentIndex})
            Assert.Equal(data, File.ReadAllBytes(local))
            ' A file of 2 bytes comes in one chunk of 10, the length included.
            File.WriteAllBytes(Path.Combine(dir, "tiny.avi"), {7, 9})
            s = New AVIStream("127.0.0.1", vs.Port, "D:\Data\cameras\5\tiny.avi", local, "tiny")
            s.Stream()
            Assert.False(s.HaveError Or s.Busy)
            Assert.Equal({7, 9}, File.ReadAllBytes(local))
        Finally
            vs.Stop()
            Directory.Delete(dir, True)
        End Try
    End Sub

End Class
