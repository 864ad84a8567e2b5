Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading.Tasks
Imports ElviVex.Management

' 006 e-mail alerts and HTTP snapshots against listeners of the test's own on 127.0.0.1. SmtpMail
' always uses port 25, so the SMTP listener takes that port on 127.0.0.1.
Public Class ManagementMailHttpTests

    ' Receives one message and returns its DATA lines; sent is what the send call returned.
    Private Shared Function Mail(send As Func(Of Boolean), ByRef sent As Boolean) As String
        ' Binding port 25 fails if something else already holds it, and each call takes and frees
        ' the port again.
        Dim l As New TcpListener(IPAddress.Loopback, 25)
        l.Start()
        Dim data As New StringBuilder()
        ' One connection is served on a worker thread. It replies 220 on connect, 354 to DATA, 221
        ' to QUIT and 250 to everything else, including the closing dot, and keeps the lines
        ' between DATA and the dot.
        Dim t As Task = Task.Run(
            Sub()
                Using c = l.AcceptTcpClient(), s = c.GetStream(), r As New StreamReader(s), w As New StreamWriter(s)
                    ' Each reply has to go out at once, or the client would wait for a greeting
                    ' still held in the buffer.
                    w.AutoFlush = True
                    w.Write("220 test" & vbCrLf)
                    Dim inData As Boolean = False
                    Dim line As String = r.ReadLine()
                    While line IsNot Nothing
                        If inData Then
                            ' The lone dot ends the message and is not added to data.
                            If line = "." Then inData = False : w.Write("250 ok" & vbCrLf) Else data.AppendLine(line)
                        ElseIf line.StartsWith("DATA") Then
                            inData = True : w.Write("354 go" & vbCrLf)
                        ElseIf line.StartsWith("QUIT") Then
                            w.Write("221 bye" & vbCrLf) : Exit While
                        Else
                            w.Write("250 ok" & vbCrLf)
                        End If
                        line = r.ReadLine()
                    End While
                End Using
            End Sub)
        Try
            ' send runs on the test thread while the task answers it. The five-second wait keeps a
            ' client that never finishes from hanging the test.
            sent = send()
            t.Wait(5000)
        Finally
            ' Stopping the listener frees port 25 for the next call, and it also ends a pending
            ' accept if no client came.
            l.Stop()
        End Try
        ' data is read after the wait, so a timed-out exchange returns whatever lines arrived.
        Return data.ToString()
    End Function

    <Fact>
    Public Sub SendEmailAndLostCameraAlert()
        Dim sent As Boolean
        Dim m As String = Mail(Function() Email.SendEmail("ops@site.test", "vs@site.test", "Disk full", "127.0.0.1", StrBody:="Drive D is full"), sent)
        Assert.True(sent)
        Assert.Contains("Subject: Disk full", m)
        Assert.Contains("Drive D is full", m)
        ' Each message gets its own listener, because Mail serves only one connection.
        m = Mail(Function() Email.SendLostCameraAlert("ops@site.test", "vs@site.test", "Camera lost", "127.0.0.1", "Camera 3 lost its signal"), sent)
        Assert.True(sent)
        Assert.Contains("Camera 3 lost its signal", m)
        ' No sender: the mail can't go out, and the alert says so.
        Assert.False(Email.SendLostCameraAlert("ops@site.test", "", "Camera lost", "127.0.0.1", "x"))
    End Sub

    <Fact>
    Public Sub SendAVIClip()
        Dim clip As String = Path.Combine(Path.GetTempPath(), "clip" & Guid.NewGuid().ToString("N") & ".avi")
        ' A twelve-byte file is enough, because the test checks only that the file's name appears
        ' in the sent message.
        File.WriteAllBytes(clip, Encoding.ASCII.GetBytes("RIFF0000AVI "))
        Try
            Dim sent As Boolean
            Dim m As String = Mail(Function() Email.SendAVIClip("ops@site.test", "vs@site.test", "Clip", "127.0.0.1", clip, "Motion at door"), sent)
            Assert.True(sent)
            Assert.Contains("Motion at door", m)
            ' The attached clip's file name has to appear among the DATA lines.
            Assert.Contains(Path.GetFileName(clip), m)
        Finally
            File.Delete(clip)
        End Try
    End Sub

    <Fact>
    Public Sub UrlSnapshot()
        ' Port 0 lets the system pick a free port, which is read and then released so that
        ' HttpListener can bind it.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The 3000 bytes cycle through 0 to 250, so a dropped or reordered chunk would show in the
        ' comparison.
        Dim jpg As Byte() = Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim h As New HttpListener()
        h.Prefixes.Add("http://127.0.0.1:" & port & "/")
        h.Start()
        Dim serve As Task = Task.Run(
            Sub()
                ' Exactly two requests are answered, one for each content call below; the later
                ' failing call finds the listener closed.
                For i As Integer = 1 To 2
                    Dim ctx As HttpListenerContext = h.GetContext()
                    ctx.Response.OutputStream.Write(jpg, 0, jpg.Length)
                    ctx.Response.Close()
                Next
            End Sub)
        Dim f As String = Path.GetTempFileName()
        Try
            Dim url As String = "http://127.0.0.1:" & port & "/snap.jpg"
            Assert.Equal(jpg, VI.GetURLContent(url, "", ""))
            ' The whole 3000-byte body fits within the 100000 passed here, and it must reach the
            ' file unchanged.
            VI.SaveURLContentImage(f, url, "admin", "pw", 100000)
            Assert.Equal(jpg, File.ReadAllBytes(f))
            serve.Wait(5000)
            ' With nothing listening any more, the save throws and leaves its file closed.
            h.Close()
            Assert.Throws(Of WebException)(Sub() VI.SaveURLContentImage(f, url, "", "", 100000))
            ' Opening with FileShare.None works only if the failed save released its handle on the
            ' file.
            Call New FileStream(f, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
        Finally
            ' Close is repeated in Finally for the case where an assertion fails before the first
            ' Close.
            h.Close()
            File.Delete(f)
        End Try
    End Sub

End Class
