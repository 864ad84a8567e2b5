' Writes captured video into an AVI file through the Windows AVIFile API, with optional audio kept
' in step with the video clock. The constructor stores geometry and format, and the first video
' write calls Init, which opens the file, creates the video stream and then applies the format
' through SetFormat. The group overload of WriteEx fixes the video start time from the first
' group, fills capture gaps with null samples and hands each frame to the per-frame overload.
' Audio is accepted only once video is initialized; it is aligned against that start time by
' adding zero bytes or trimming, then written compressed or raw. Close rewrites one integer in the
' finished file after the base class has closed it.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class Mpg4WriterA
    Inherits VideoWriter

    ''' <summary>
    ''' FourCC placed in both the stream header handler and the bitmap header compression field, so
    ''' the stream is tagged with the target codec rather than the input format.
    ''' </summary>
    Private m_VideoFourCC As Integer


    ''' <summary>
    ''' Unmanaged staging buffer for compressed audio, allocated on first use, grown when a larger
    ''' buffer arrives, reused across calls and released in Close.
    ''' </summary>
    Private m_AudioSrcPtr As IntPtr
    Private m_AudioSrcSize As Integer

    Private m_VideoStartTime As Date
    ''' <summary>
    ''' Lateness in milliseconds a group must exceed before null frames are inserted; the first
    ''' group replaces this default with the larger of the frame duration and 100.
    ''' </summary>
    Private m_VideoTiggerThreshold As Integer = 100
    Private m_AudioStartTime As Date


    Public Sub New(ByVal f As String, _
                    ByVal lFrameWidth As Integer, _
                    ByVal lFrameHeight As Integer, _
                    ByVal StreamFourcc As Integer, _
                    ByVal bpp As Short, _
                    ByVal frmRate As Integer, _
                    ByVal lCameraID As Integer, _
                    ByVal lAudioFrenquency As Integer, _
                    ByVal lQuality As Integer, _
                    ByVal lVideoFourCC As Integer, _
                    ByVal lIsAudioCompressed As Integer, _
                    Optional ByVal lRate As Integer = 0, _
                    Optional ByVal lScale As Integer = 0)
        MyBase.New(f)

        '1) Init Writer
        InitWriter(f, lFrameWidth, lFrameHeight, frmRate, lCameraID, True, lAudioFrenquency, lIsAudioCompressed <> 0, lRate, lScale)

        m_VideoFourCC = lVideoFourCC
        m_bpp = bpp

        ' Example: 640 x 480 gives 614400 bytes, which later sizes the stream's suggested buffer
        ' and the bitmap image size.
        m_FrameSize = lFrameWidth * lFrameHeight * 2 '2 bytes per pixel
        m_inVideoFormatFourcc = StreamFourcc
        m_bEnWriteSubtitle = True
    End Sub

    ''' <summary>
    ''' Must run after AVIFileCreateStream, because it needs the stream handle; with no stream
    ''' handle it does nothing.
    ''' </summary>
    Private Sub SetFormat()
        Dim biInfohead As BITMAPINFOHEADER
        biInfohead.biSize = Marshal.SizeOf(biInfohead)

        biInfohead.biWidth = m_FrameWidth
        biInfohead.biHeight = m_FrameHeight

        biInfohead.biPlanes = 1

        biInfohead.biBitCount = m_bpp

        biInfohead.biSizeImage = m_FrameSize * 2

        biInfohead.biCompression = m_VideoFourCC

        '写入视频的格式
        Try
            If m_pStream > 0 Then

                ' The header is passed by value to the native call, so the fields above must be
                ' set first; a nonzero result becomes an exception.
                avi_value = AVIStreamSetFormat(m_pStream, 0, biInfohead, biInfohead.biSize)

                If avi_value <> 0 Then
                    Throw New Exception("Error in VideoStreamSetFormat: " & avi_value.ToString())
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs once, on the first video write, so the capture time of that frame decides the file name
    ''' through CheckFileName. A new file is opened only when no file handle is attached yet.
    ''' </summary>
    Private Sub Init(ByVal StartTime As Date)
        If m_isVideoInitialized Then Return
        Try
            Monitor.Enter(m_Locker)

            m_RecStartTime = StartTime

            CheckFileName(StartTime)

            If 0 = m_pFile Then ' Not attacthed to file, create a new avi file
                '1 AVIFileInit
                '2 AVIFileOpen
                AVIFileInit()
                avi_value = AVIFileOpen(m_pFile, m_FileName, OpenFileStyle.OF_CREATE Or OpenFileStyle.OF_WRITE, 0)
                If avi_value <> 0 Then
                    Throw New Exception("unable to open avi file.")
                End If
            End If

            If m_FrameSize <= 0 Then
                m_FrameSize = Me(m_FrameWidth, m_FrameHeight, m_inVideoFormatFourcc, m_bpp)
            End If

            '3) Use AVIFileCreateStream create stream
            '   Use AVIStreamSetFormat to set the stream information

            m_AVInfo.Initialize()
            m_AVInfo.fccType = &H73646976 ' vids
            m_AVInfo.fccHandler = m_VideoFourCC
            m_AVInfo.dwFlags = 0
            m_AVInfo.dwCaps = 0
            m_AVInfo.wPriority = 0
            m_AVInfo.wLanguage = 0
            ' Custom rate and scale are used only if both are positive; for example rate 2997 and
            ' scale 100 give 29.97 frames per second. Otherwise the integer frame rate is used
            ' with scale 1.
            If m_dwRate > 0 And m_dwScale > 0 Then
                m_AVInfo.dwScale = m_dwScale
                m_AVInfo.dwRate = m_dwRate
            Else
                m_AVInfo.dwScale = 1
                m_AVInfo.dwRate = m_FrameRate
            End If

            m_AVInfo.dwStart = 0
            m_AVInfo.dwLength = 0
            m_AVInfo.dwInitialFrames = 0
            m_AVInfo.dwSuggestedBufferSize = 2 * m_FrameSize
            m_AVInfo.dwQuality = 1
            m_AVInfo.dwSampleSize = 0
            m_AVInfo.rcFrame.top = 0
            m_AVInfo.rcFrame.left = 0
            m_AVInfo.rcFrame.bottom = m_FrameHeight
            m_AVInfo.rcFrame.right = m_FrameWidth
            m_AVInfo.dwEditCount = 0
            m_AVInfo.dwFormatChangeCount = 0
            m_AVInfo.szName(0) = 0

            '创建视频流
            If m_pFile > 0 Then

                '3
                avi_value = AVIFileCreateStream(m_pFile, m_pStream, m_AVInfo)

                If avi_value <> 0 Then
                    Throw New Exception("Exception in AVIFileCreateStream: " & avi_value.ToString())
                End If

                '4
                SetFormat()

            End If


            ' Set only after the stream and format succeed, so a failed attempt leaves the writer
            ' uninitialized and the next write tries again.
            m_isVideoInitialized = True
        Catch ex As Exception
            ' Any failure is replaced by this generic message; the lock is still released in
            ' Finally.
            Throw New Exception("DivX writer initialization Error!")
        Finally
            Monitor.Exit(m_Locker)
        End Try
    End Sub

    Public Overrides Sub WriteEx(ByVal buffer() As Byte, ByVal sz As Integer, ByVal isKeyFrame As Boolean, ByVal CaptureTime As DateTime)
        '1) Init writer

        If buffer Is Nothing Then Return
        If buffer.Length <= 0 Then Return

        If Not m_isVideoInitialized Then Init(CaptureTime)


        '3) write first frame as key frame

        Dim flags As Integer
        ' The first frame of the file is always flagged as a key frame even if the caller says
        ' otherwise; 16 is the AVI index key-frame flag.
        If isKeyFrame OrElse m_FrameIndex = 0 Then
            flags = 16
            m_isKeyFrm = True
        Else
            flags = 0
            m_isKeyFrm = False
        End If

        Dim nBytesWritten As Integer
        Dim lSampleWritten As Integer

        Try
            ' The byte count is added before the write is attempted.
            m_FileSize = m_FileSize + buffer.Length
            If Not WriteVideoSample(m_pStream, buffer, buffer.Length, _
                                    m_FrameIndex, flags, _
                                    nBytesWritten, lSampleWritten) Then

                Throw New Exception("unable to write frame " & m_FrameIndex.ToString())
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Audio needs the video start time as its reference, so segments that arrive before video is
    ''' initialized are dropped.
    ''' </summary>
    Public Overrides Sub WriteAudio1(ByVal audSeg As AudioSegment)

        If Not m_HaveAudio Then Return
        If Not m_isVideoInitialized Then Return
        Dim buffer() As Byte = audSeg.buffer
        Dim nDuration As Long

        Dim EndCaptureTime As Date
        EndCaptureTime = audSeg.CaptureTime

        ' Duration in milliseconds from the byte rate; at 16000 bytes per second a 3200-byte
        ' segment lasts 200 ms.
        nDuration = buffer.Length * 1000.0 / m_nAvgBytesPerSecCapture

        '利用存的音频文件同步存放
        If m_nTotalAudioSize = 0 Then
            ' First audio segment: its start is lined up with the video start instead of being
            ' corrected against the running total.
            buffer = GetSynStartBuffer(m_VideoStartTime, buffer, EndCaptureTime, nDuration)
            If buffer Is Nothing Then Return
        Else
            '检查m_nTotalMiniSeconds + nDuration 和（actualAudioCaptureTime -  VideoStartTime）之间的差，用添加音频或删除音频的方法修正
            Dim actualAudioCaptureTime As Long
            Dim expectedCurrentTotalDurationMiniSeconds As Long
            Dim NeedMoveLength As Integer '需要添加的长度是NeedMoveLength字节

            actualAudioCaptureTime = audSeg.CaptureTime.Subtract(m_VideoStartTime).TotalMilliseconds  '以毫秒为单位，已经过去的时间=最后一个音频的采集时间-视频的起始时间
            expectedCurrentTotalDurationMiniSeconds = m_nTotalMiniSeconds + nDuration

            ' 如果大于零，添加音频，如果小于零，删除音频
            If actualAudioCaptureTime - expectedCurrentTotalDurationMiniSeconds > 100 Then
                NeedMoveLength = (actualAudioCaptureTime - expectedCurrentTotalDurationMiniSeconds - 50) * m_nAvgBytesPerSecCapture / 1000
                ' Rounds down to a multiple of 4 bytes so sample frames stay whole.
                NeedMoveLength = NeedMoveLength \ 4 * 4 ' 每4个字节为一组
                If NeedMoveLength >= 4 Then buffer = AddSilence(buffer, NeedMoveLength)
            ElseIf expectedCurrentTotalDurationMiniSeconds - actualAudioCaptureTime > 150 Then
                'delete 50MS音频
                buffer = TruncateAudioBuffer(buffer, CInt(50 * m_nAvgBytesPerSecCapture / 1000) \ 4 * 4)
            End If
        End If

        If m_isAudioCompressed Then
            ' Initial size is at least one second of audio, so most later segments fit without
            ' reallocating.
            If m_AudioSrcPtr.Equals(IntPtr.Zero) Then
                m_AudioSrcSize = Math.Max(m_nAvgBytesPerSecCapture, buffer.Length)
                m_AudioSrcPtr = Marshal.AllocCoTaskMem(m_AudioSrcSize)
            End If
            If m_AudioSrcSize < buffer.Length Then
                If Not m_AudioSrcPtr.Equals(IntPtr.Zero) Then
                    m_AudioSrcSize = buffer.Length
                    Marshal.FreeCoTaskMem(m_AudioSrcPtr)
                    m_AudioSrcPtr = Marshal.AllocCoTaskMem(m_AudioSrcSize)
                End If
            End If

            '6) convert uncompressed data to compressed data
            Marshal.Copy(buffer, 0, m_AudioSrcPtr, buffer.Length)
            WriteCompressedAudio(m_AudioSrcPtr.ToInt32(), buffer.Length)
        Else
            '5) Write audio non compressed.
            WriteAudioUncompressed(buffer, buffer.Length)
        End If

        ' Records wall-clock time of the last audio write.
        m_EndTime = Date.Now
    End Sub

    ''' <summary>
    ''' The new array starts as zero bytes, and the original data is copied after the first
    ''' SilenceLen bytes, so the added zeros sit in front of the segment.
    ''' </summary>
    Private Function AddSilence(ByVal tmpBuffer() As Byte, ByVal SilenceLen As Integer) As Byte()
        Dim res() As Byte
        ReDim res(tmpBuffer.Length + SilenceLen - 1)
        Array.Copy(tmpBuffer, 0, res, SilenceLen, tmpBuffer.Length)
        Return res
    End Function

    ''' <summary>
    ''' Keeps the leading bytes and drops TruncateLen bytes from the end, never returning fewer than
    ''' 2 bytes.
    ''' </summary>
    Private Function TruncateAudioBuffer(ByVal tmpBuffer() As Byte, ByVal TruncateLen As Integer) As Byte()
        Dim res() As Byte
        Dim leftOverBufferLength As Integer = tmpBuffer.Length - TruncateLen
        If leftOverBufferLength < 2 Then leftOverBufferLength = 2 '保证至少有两个字节
        ReDim res(leftOverBufferLength - 1)
        Array.Copy(tmpBuffer, res, res.Length)
        Return res
    End Function

    ''' <summary>
    ''' Returns Nothing when the segment ends at or before the video start, or when its start is
    ''' more than 100 seconds from it. Example at 16000 bytes per second: video start T, segment end
    ''' T+300 ms, duration 200 ms, so it starts at T+100 ms and 1600 zero bytes are prepended.
    ''' </summary>
    Private Function GetSynStartBuffer(ByVal VstartTime As Date, ByVal AudBuffer() As Byte, ByVal AudCaptureEndTime As Date, ByVal AudDuration As Long) As Byte()
        If AudCaptureEndTime <= VstartTime Then Return Nothing

        Dim EffectiveAudLen As Integer
        Dim AudCaptureStartTime As Date = AudCaptureEndTime.AddMilliseconds(-1 * AudDuration)
        Dim res() As Byte = Nothing
        Dim diffTime As Long
        diffTime = AudCaptureStartTime.Subtract(VstartTime).TotalMilliseconds
        If Math.Abs(diffTime) > 100000 Then Return Nothing  '如果大于100000 return nothing,增加容错性

        If AudCaptureStartTime >= VstartTime Then
            EffectiveAudLen = Math.Abs(diffTime) * m_nAvgBytesPerSecCapture / 1000
            EffectiveAudLen = EffectiveAudLen \ 4 * 4 ' 每4个字节为一组

            If EffectiveAudLen < 4 Then Return AudBuffer '如果字节小于4,则不添加静音帧
            ReDim res(EffectiveAudLen + AudBuffer.Length - 1)
            Array.Copy(AudBuffer, 0, res, EffectiveAudLen, AudBuffer.Length)
            Return res

        ElseIf AudCaptureStartTime < VstartTime AndAlso AudCaptureEndTime > VstartTime Then

            EffectiveAudLen = Math.Abs(diffTime) * m_nAvgBytesPerSecCapture / 1000
            EffectiveAudLen = EffectiveAudLen \ 4 * 4 ' 每4个字节为一组

            If EffectiveAudLen < 4 Then Return AudBuffer
            ReDim res(AudBuffer.Length - EffectiveAudLen - 1)
            Array.Copy(AudBuffer, EffectiveAudLen, res, 0, res.Length)
            Return res
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Lateness is measured against the time the next frame should have, from the start time and
    ''' the frame count.
    ''' </summary>
    Public Overrides Sub WriteEx(ByVal mpg4Group As ComressedGOP)

        If mpg4Group Is Nothing Then Return
        '1) Init writer
        If mpg4Group.dataFrameList.Count <= 0 Then Return

        If Not m_isVideoInitialized Then Init(mpg4Group.StartFrameCaptureTime)

        'Write frames
        Dim i, j As Integer
        Dim frm As CompressedFrame
        ' Example at 25 fps: frame index 50 expects a time 2000 ms after the video start.
        Dim ExpectedTime As Date = m_VideoStartTime.AddMilliseconds(m_FrameIndex * 1000 / m_DBLFrameRate)

        Dim insertCount As Integer
        Dim lDif As TimeSpan = mpg4Group.StartFrameCaptureTime.Subtract(ExpectedTime)
        Dim lDifMs As Long = lDif.TotalMilliseconds
        Dim insertCount1 As Integer = 0
        Dim insertCount2 As Integer = 0

        If m_FrameIndex <= 0 Then
            m_VideoStartTime = mpg4Group.StartFrameCaptureTime
            m_VideoTiggerThreshold = Math.Max(m_FrameDuration, 100)
        Else
            If lDifMs > m_VideoTiggerThreshold Then
                ' Example with 40 ms frames and threshold 100: a group of 10 frames starting 600
                ' ms late gives 600 \ 40 - 10 = 5 null frames before the group.
                insertCount1 = lDifMs \ m_FrameDuration - mpg4Group.dataFrameList.Count
            ElseIf Math.Abs(lDifMs) > m_VideoTiggerThreshold Then
            End If

            lDif = mpg4Group.EndFrameCaptureTime.Subtract(ExpectedTime)
            lDifMs = lDif.TotalMilliseconds
            If lDifMs > m_VideoTiggerThreshold Then
                ' Gap measured at the group's last frame, minus the group's own frames and the
                ' nulls already added in front; these are spread inside the group.
                insertCount2 = lDifMs \ m_FrameDuration - mpg4Group.dataFrameList.Count - Math.Max(0, insertCount1)
            End If
        End If


        If insertCount1 > 0 Then
            For i = 0 To insertCount1 - 1
                InsertNullVideoSample(m_pStream, m_FrameIndex)
                ' Each null sample gets the last cached video time, keeping the list of cached
                ' times aligned with the frame count.
                CacheCaptureTime(m_EndVideoTime) ' every time we inserted a null a image we increased the framecount then we have to duplicate the capture time of the last frame for next frame
            Next

        End If
        j = 0
        insertCount = 0
        For Each frm In mpg4Group.dataFrameList
            WriteEx(frm.MyData, frm.MyData.Length, frm.IsKey, frm.CaptureTime)
            CacheCaptureTime(frm.CaptureTime)
            j = j + 1
            If insertCount2 > 0 Then
                ' At most one null per written frame, spread evenly: with 10 frames and 3 nulls,
                ' they follow frames 1, 4 and 7.
                If insertCount < insertCount2 AndAlso j * insertCount2 / (mpg4Group.dataFrameList.Count) > insertCount Then
                    InsertNullVideoSample(m_pStream, m_FrameIndex)
                    CacheCaptureTime(frm.CaptureTime)
                    insertCount += 1
                End If
            End If
        Next
        m_EndTime = System.DateTime.Now

        'As the End frame my not have the key time stamp, so we need create this time stamp in DB table for easy search
        m_EndVideoTime = mpg4Group.EndFrameCaptureTime
    End Sub

    ''' <summary>
    ''' Nothing was opened if no video was written, so there is nothing to close.
    ''' </summary>
    Public Overrides Sub Close(ByVal SaveDB As Boolean, ByVal DBType As DataBaseType, _
                               Optional ByVal ActualFrameRate As Integer = -1)
        If Not m_isVideoInitialized Then Return
        Try

            ' The base class closes the file first; the patch below reopens it by name afterwards.
            MyBase.Close(SaveDB, DBType, ActualFrameRate)
            If Not (m_AudioSrcPtr.Equals(IntPtr.Zero)) Then Marshal.FreeCoTaskMem(m_AudioSrcPtr)

            If (m_isAudioCompressed) Then
                Try
                    ' Re patch the A header
                    Dim btRW As BinaryWriter = Nothing
                    Dim fs As FileStream = Nothing
                    Dim nSamples As Integer
                    Dim lVideoFrameRateFloat As Double
                    fs = New FileStream(m_FileName, FileMode.Open)
                    btRW = New BinaryWriter(fs)
                    ' Overwrites the 4-byte integer at byte offset 136 with a value from the video
                    ' frame rate, scaled by the audio sample rate; other sample rates write
                    ' nothing.
                    btRW.Seek(136, SeekOrigin.Begin)
                    lVideoFrameRateFloat = m_FrameRate
                    If m_dwRate > 0 And m_dwScale > 0 Then
                        lVideoFrameRateFloat = m_dwRate / m_dwScale
                    End If
                    nSamples = m_AudioWaveFormat.nSamplesPerSec
                    If nSamples = 8000 Then
                        ' CInt rounds halves to even: 25 fps at 16000 Hz writes 12, at 32000 Hz
                        ' writes 50.
                        btRW.Write(CInt(lVideoFrameRateFloat))
                    ElseIf (nSamples = 16000) Then
                        btRW.Write(CInt(lVideoFrameRateFloat / 2))
                    ElseIf (nSamples = 32000) Then
                        btRW.Write(CInt(lVideoFrameRateFloat * 2))
                    End If

                    btRW.Close()
                    btRW = Nothing
                    fs = Nothing
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

End Class
