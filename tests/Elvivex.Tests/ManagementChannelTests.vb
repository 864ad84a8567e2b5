Imports System.IO
Imports ElviVex.Management

' 006 command channel (serialized RequestHeader over TCP) against the video-server stand-in,
' started in-process on a free 127.0.0.1 port.
Public Class ManagementChannelTests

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
            Dim ptz As New RequestHeader With {.CommandCode = CommandCodes.Ptz_Operation, .FileName = "5", .Parameter1 = "cmdPanLeft", .FrameNumber = 40}
            Assert.True(VI.StartClient("127.0.0.1", ptz, vs.Port))
            Assert.True(Kept(vs, "ptz camera=5 action=cmdPanLeft speed=40"))
            Dim ver As New RequestHeader With {.CommandCode = CommandCodes.ServerVersion}
            Dim version As String = Nothing
            VI.SendReceiveRemoteRequest("127.0.0.1", ver, version, vs.Port)
            Assert.Equal(VideoServer.VideoServer.Version, version)
            Assert.Equal(version, ClassToStream.DeserializeObject(VI.GeneralSocketRequest("127.0.0.1", vs.Port, ver, True)))
            Assert.Equal(version, ClassToStream.DeserializeObject(QuickConnection.GeneralSocketRequest(ver, "127.0.0.1", vs.Port)))
            Assert.Equal(version, ClassToStream.DeserializeObject(New QuickConnection("127.0.0.1", vs.Port).GeneralSocketRequest(ver)))
            VI.SendRemoteRequest("127.0.0.1", New RequestHeader With {.CommandCode = CommandCodes.Reload_Camera, .Parameter1 = "7"}, vs.Port)
            Assert.True(Kept(vs, "cmd 3 file= param=7 frame=0"))
        Finally
            vs.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub FileDownload()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "vs" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim data As Byte() = Enumerable.Range(0, 20000).Select(Function(i) CByte(i Mod 253)).ToArray()
        File.WriteAllBytes(Path.Combine(dir, "clip.avi"), data)
        Dim local As String = Path.Combine(dir, "local.avi")
        Dim vs As VideoServer.VideoServer = New VideoServer.VideoServer(0, dir).Start()
        Try
            Dim s As New AVIStream("127.0.0.1", vs.Port, "D:\Data\cameras\5\clip.avi", local, "clip")
            s.Stream()
            Assert.False(s.HaveError Or s.Busy)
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
