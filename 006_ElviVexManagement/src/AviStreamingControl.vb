' Tracks the streaming state of one AVI file and fetches frame ranges from a remote server.
' AVIStreamingControl keeps two counters: the last frame fetched and the frame being displayed. It
' also paces display and indicator refreshes by comparing the current time with stored timestamps,
' and maps the file format to a FourCC code. FastVideoClip sends repeated AVIStreaming requests
' through one QuickConnection. Each reply is a block of length-prefixed frame records, and the
' next request resumes after the highest frame number parsed. The loop runs only while m_DoIT is
' True, and Close clears that flag before it closes the connection and waits for the thread.
Imports VI = ElviVex.Media
Imports System.Threading
Imports ElviVex.Media.Formats

''' <summary>
''' The streaming control for one AVI File
''' </summary>
Public Class AVIStreamingControl
    ''' <summary>
    ''' The Current Frame Number of the Video Being Fetched
    ''' </summary>
    Public StreamingCurrentFrameNumber As Integer
    ''' <summary>
    ''' Backing field for streamingCurrentDisplayNumber; writing it directly skips the range check
    ''' done by the property setter.
    ''' </summary>
    Public m_streamingCurrentDisplayNumber As Integer
    Public StreamingMaxQueueNumber As Integer = 20
    Public StreamingStartDisplayNumber As Integer = 10
    Public StreamingDisplayInterval As Integer
    Public StreamingFrameRate As Integer
    Public StreamingWidth As Integer
    Public StreamingHeight As Integer
    Public StreamingTotalFrameNumber As Integer
    Public StreamingFileName As String = String.Empty
    Public StreamingVideoFormat As VI.FileFormat
    ''' <summary>
    ''' Indicate whether the video is in the CD Drive or other readonly dive. 
    ''' </summary>
    Public StreamingNeedSearchKeyFrame As Boolean = True


    ''' <summary>
    ''' If the player timer is triggered once more, use interval to decide whether to show the next frame of video 
    ''' </summary>
    Private StreamingLastDisplayTime As Date
    Private StreamingLastIndicatorTime As Date
    Public StreamingTriggerFlag As Boolean

    Public ReadOnly Property FileFourCC() As VI.FourCCValue
        Get
            ' MJPEG and any unlisted format map to MJPG.
            Select Case StreamingVideoFormat
                Case VI.FileFormat.WMV
                    Return VI.FourCCValue.WMV3
                Case VI.FileFormat.SynWMV
                    Return VI.FourCCValue.WMV1
                Case VI.FileFormat.MPEG4
                    Return VI.FourCCValue.MPG4
                Case VI.FileFormat.VIP4
                    Return VI.FourCCValue.VIP4
                Case VI.FileFormat.MJPEG
                    Return VI.FourCCValue.MJPG
                Case Else
                    Return VI.FourCCValue.MJPG
            End Select
        End Get
    End Property


    ''' <summary>
    ''' A value outside 0 to StreamingTotalFrameNumber - 1 is ignored, so the previous display
    ''' number stays in place.
    ''' </summary>
    Public Property streamingCurrentDisplayNumber() As Integer
        Get
            Return m_streamingCurrentDisplayNumber
        End Get
        Set(ByVal value As Integer)
            If value < StreamingTotalFrameNumber And value >= 0 Then
                m_streamingCurrentDisplayNumber = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each speed step halves the interval, with a floor of 16 ms; for example, 25 fps at speed 1
    ''' gives 1000/25/2 = 20 ms, while speed 2 gives 10 ms, which is raised to 16. The interval is
    ''' recalculated only when it is already above zero.
    ''' </summary>
    Public Sub ResetDisplayInterval(ByVal speed As Integer)
        If StreamingDisplayInterval > 0 And StreamingFrameRate > 0 Then
            StreamingDisplayInterval = 1000 / StreamingFrameRate / 2 ^ speed
            If StreamingDisplayInterval < 16 Then StreamingDisplayInterval = 16
        End If
    End Sub

    Public ReadOnly Property Duration() As String
        Get
            If StreamingFrameRate > 0 Then
                ' For example, 6750 frames at 25 fps is 270 seconds, so this returns "4.5Min".
                Dim lValue As Double = StreamingTotalFrameNumber / StreamingFrameRate / 60
                Return Format(lValue, "#.#") & "Min"
            End If
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' The timestamp moves forward only when True is returned, so callers get at most one True per
    ''' interval.
    ''' </summary>
    Public Function OKtoIndicator(ByVal intervalMiniSecs As Integer) As Boolean
        If Now.Subtract(StreamingLastIndicatorTime).TotalMilliseconds > intervalMiniSecs Then
            StreamingLastIndicatorTime = Now
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Uses StreamingDisplayInterval as the gate in the same way that OKtoIndicator uses its
    ''' argument.
    ''' </summary>
    Public Function OKtoDisplay() As Boolean
        If Now.Subtract(StreamingLastDisplayTime).TotalMilliseconds > StreamingDisplayInterval Then
            StreamingLastDisplayTime = Now
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Resyncs fetching to the displayed frame, so the next RequestedFrameNumber is the display
    ''' number plus one.
    ''' </summary>
    Public Sub ResetRequestFrameNumber()
        StreamingCurrentFrameNumber = m_streamingCurrentDisplayNumber
    End Sub
    ''' <summary>
    ''' -1 (the initial state) yields frame 0; at or beyond the last frame it returns -1 as an end
    ''' marker; for example, with 100 frames, a current value of 99 gives -1.
    ''' </summary>
    Public Function RequestedFrameNumber() As Integer
        If StreamingCurrentFrameNumber < 0 Then Return 0
        If StreamingCurrentFrameNumber >= (StreamingTotalFrameNumber - 1) Then Return -1
        Return StreamingCurrentFrameNumber + 1
    End Function
    Public ReadOnly Property RequestFrameStatus() As Boolean
        Get
            If StreamingCurrentFrameNumber >= (StreamingTotalFrameNumber - 1) Then Return False
            Return True
        End Get
    End Property

    Public Sub New()
        ' -1 means no frame has been fetched yet, so the first request is for frame 0.
        StreamingCurrentFrameNumber = -1
    End Sub

End Class
Public Class FastVideoClip
    Dim m_DoIT As Boolean
    Dim m_AVISocketThread As Thread
    Dim m_CurrentAVIFile As AVIFolder
    Dim m_FrameRate As Integer
    Dim m_UID As String
    Dim m_Writer As UniversalVideoWriter
    Dim m_StartFrame As Integer
    ''' <summary>
    ''' Exclusive upper bound: fetching stops once nextFrame reaches this value.
    ''' </summary>
    Dim m_StopFrame As Integer
    Dim m_qConn As QuickConnection

    Public Sub New(ByVal lStreamingControl As AVIStreamingControl, ByVal lAVIFolder As AVIFolder, ByVal lStartFrame As Integer, ByVal lStopFrames As Integer, ByVal lUID As String, ByVal lFrameRate As Integer)
        m_CurrentAVIFile = lAVIFolder
        m_StartFrame = lStartFrame
        m_StopFrame = lStopFrames
        m_UID = lUID
        m_FrameRate = lFrameRate
        m_qConn = New QuickConnection(m_CurrentAVIFile.IPAddress, m_CurrentAVIFile.Port)
    End Sub
    ''' <summary>
    ''' Clears the loop flag first so the thread exits at its next check, then closes the connection
    ''' to release a blocked request, waits up to 2 s, and aborts the thread if it is still running.
    ''' </summary>
    Public Sub Close()
        m_DoIT = False
        If Not m_qConn Is Nothing Then
            m_qConn.Close()
        End If
        If Not m_AVISocketThread Is Nothing Then
            Try
                If Not m_AVISocketThread.Join(2000) Then
                    m_AVISocketThread.Abort()
                End If

            Catch ex As Exception
            Finally
                m_AVISocketThread = Nothing
            End Try
        End If
    End Sub
    Public Sub ThreadFunction()
        If m_CurrentAVIFile Is Nothing Then Return
        Dim nextFrame As Integer = m_StartFrame
        ' Sent as Parameter1: "1" on the first request and "0" afterwards, so the server can tell
        ' a new session from a continuation.
        Dim firstRequest As Integer = 1
        Try
            Do While m_DoIT And nextFrame < m_StopFrame
                Dim lRequest As New RequestHeader
                lRequest.CommandCode = CommandCodes.AVIStreaming
                lRequest.FileName = m_CurrentAVIFile.FullPath
                lRequest.SessionID = m_UID
                lRequest.Parameter1 = CStr(firstRequest)
                lRequest.FrameNumber = nextFrame
                If lRequest.FrameNumber = -1 Then Return
                Dim lrtbBuffer() As Byte = m_qConn.GeneralSocketRequest(lRequest)

                If Not m_DoIT Then Exit Do
                If lrtbBuffer Is Nothing Then Exit Do
                ' A reply of 5 bytes or fewer cannot hold the 6-byte header and ends the streaming
                ' loop.
                If lrtbBuffer.Length <= 5 Then
                    Exit Do ' RequestStop

                End If
                ' Reply layout: an Int32 total length at offset 0, an Int16 record count at offset
                ' 4, then the records from offset 6.
                Dim lLength As Integer = BitConverter.ToInt32(lrtbBuffer, 0)
                Dim lReceivedFrameCount As Short = BitConverter.ToInt16(lrtbBuffer, 4)
                Dim lPrivateLength As Integer
                Dim lFrameNumber As Integer
                Dim lPosition As Integer = 6
                ' On a length mismatch nothing is parsed, so the same nextFrame is requested again
                ' after the pause.
                If lLength = lrtbBuffer.Length Then
                    Try
                        For i As Integer = 1 To lReceivedFrameCount
                            If Not m_DoIT Then Exit Do
                            'Parse the Data

                            If lPosition < 0 OrElse lPosition > lrtbBuffer.Length - 8 Then Exit For
                            lPrivateLength = BitConverter.ToInt32(lrtbBuffer, lPosition)
                            ' Each record is an Int32 length that includes its own 8-byte header,
                            ' then an Int32 frame number, then the payload; for example, a length
                            ' of 108 means 100 payload bytes and the next record 108 bytes further
                            ' on.
                            If lPrivateLength < 8 OrElse lPrivateLength > lrtbBuffer.Length - lPosition Then Exit For
                            lFrameNumber = BitConverter.ToInt32(lrtbBuffer, lPosition + 4)
                            Dim b(lPrivateLength - 8 - 1) As Byte
                            System.Array.Copy(lrtbBuffer, lPosition + 8, b, 0, lPrivateLength - 8)

                            ' Resumes after the last parsed frame, so frames the server skipped
                            ' are not requested again.
                            nextFrame = lFrameNumber + 1
                            lPosition += lPrivateLength
                        Next
                    Catch bex As Exception

                    End Try
                End If
                ' The 20 ms pause limits the request rate; the wait is skipped when stopping.
                If m_DoIT Then Thread.Sleep(20)
                firstRequest = 0
            Loop
        Catch ex As Exception

        End Try
    End Sub
End Class
