' Holds three separate helpers: a frame index table that turns stored 32-bit millisecond offsets
' into formatted timestamps, a plain settings holder for a TV-out channel, and a writer that
' builds an AVI file with one video stream and an optional mono 16-bit PCM audio stream.
' TimestampInxHandler.GetIndices loads an index file through VI.ReadYUV and cuts out a window of
' at most 2000 entries on each side of the current frame, keeping the file's first 8 bytes in
' front. GetTimestamp then adds the stored entry for a frame to the file start time.
' UniversalVideoWriter opens its file lazily: the first video write runs Init and the first audio
' write runs InitAudio, either of which may open the file, and both streams share that one handle
' until Close releases them.
Imports System.Runtime.InteropServices

''' <summary>
''' Answers timestamp queries for frames from m_StartFrameIndex to m_EndFrameIndex out of
''' m_CurInxBuf, a buffer of 4-byte entries laid out the way GetIndices builds it; a frame's time is
''' m_FileStartTime plus its entry read as milliseconds.
''' </summary>
Public Class TimestampInxHandler
    ''' <summary>
    ''' Upper bound on how many entries GetIndices keeps from the current frame onward, and on how
    ''' far back before it the window starts.
    ''' </summary>
    Const NumMaxInx As Integer = 2000
    Dim m_FileStartTime As DateTime
    Dim m_CurInxBuf As Byte()
    Dim m_StartFrameIndex As Integer
    Dim m_EndFrameIndex As Integer
    ''' <summary>
    ''' IsTimeStampAvailable and TotalNumIndices read only this count, and Close sets it back to 0.
    ''' </summary>
    Dim m_NumValidInx As Integer

    ReadOnly Property CurStartFrameIndex() As Integer
        Get
            Return m_StartFrameIndex
        End Get
    End Property
    ReadOnly Property CurEndFrameIndex() As Integer
        Get
            Return m_EndFrameIndex
        End Get
    End Property
    ReadOnly Property IsTimeStampAvailable() As Boolean
        Get
            If (m_NumValidInx > 0) Then Return True Else Return False
        End Get
    End Property
    ReadOnly Property TotalNumIndices() As Integer
        Get
            Return m_NumValidInx
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when the frame is negative, lies outside the start..end window or no buffer
    ''' is loaded, and also when the read runs past the buffer, since BitConverter then throws and
    ''' the Catch swallows it. Frame 0 is answered with the file start time without reading the
    ''' buffer.
    ''' </summary>
    Function GetTimestamp(ByVal FrmIdx As Integer) As String
        If (FrmIdx < 0 OrElse m_CurInxBuf Is Nothing OrElse FrmIdx > m_EndFrameIndex OrElse FrmIdx < m_StartFrameIndex) Then Return Nothing
        Dim FrmTimeStamp As DateTime
        Try
            If (FrmIdx = 0) Then
                FrmTimeStamp = m_FileStartTime
            Else
                ' With a window starting at frame 0, the entry for frame k sits at byte (k+1)*4,
                ' so frame 5 reads byte 24. Otherwise the window's first frame sits at byte 8 and
                ' frame k at (k - start + 2)*4; with start 1000, frame 1005 reads byte 28.
                If (m_StartFrameIndex = 0) Then
                    FrmTimeStamp = m_FileStartTime.AddMilliseconds(BitConverter.ToInt32(m_CurInxBuf, (FrmIdx + 1) * 4))
                Else
                    FrmTimeStamp = m_FileStartTime.AddMilliseconds(BitConverter.ToInt32(m_CurInxBuf, (FrmIdx - m_StartFrameIndex + 2) * 4))
                End If
            End If
            ' The slash in the pattern is the current culture's date separator, and milliseconds
            ' follow a colon: 2.5 seconds after 09:00:00 prints as 09:00:02:500.
            Return FrmTimeStamp.ToString("MM/dd/yyyy HH:mm:ss:fff")
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Does the same lookup as the String version but reports through ByRef arguments and a
    ''' Boolean. TimeOffset receives the raw millisecond entry; for frame 0 no entry is read, so
    ''' TimeOffset is left unchanged.
    ''' </summary>
    Function GetTimestamp(ByVal FrmIdx As Integer, ByRef TimeStamp As String, ByRef TimeOffset As Integer) As Boolean
        If (FrmIdx < 0 OrElse m_CurInxBuf Is Nothing OrElse FrmIdx > m_EndFrameIndex OrElse FrmIdx < m_StartFrameIndex) Then Return False
        Dim FrmTimeStamp As DateTime
        Try
            If (FrmIdx = 0) Then
                FrmTimeStamp = m_FileStartTime
            Else
                If (m_StartFrameIndex = 0) Then
                    TimeOffset = BitConverter.ToInt32(m_CurInxBuf, (FrmIdx + 1) * 4)
                    FrmTimeStamp = m_FileStartTime.AddMilliseconds(TimeOffset)
                Else
                    TimeOffset = BitConverter.ToInt32(m_CurInxBuf, (FrmIdx - m_StartFrameIndex + 2) * 4)
                    FrmTimeStamp = m_FileStartTime.AddMilliseconds(TimeOffset)
                End If
            End If
            TimeStamp = FrmTimeStamp.ToString("MM/dd/yyyy HH:mm:ss:fff")
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the window that GetTimestamp later reads. The file is treated as a 4-byte prefix
    ''' followed by one 4-byte entry per frame, so entry k starts at byte (k+1)*4. Returns False and
    ''' leaves FrameInxStream untouched for a Nothing name or a missing or under-8-byte file. For an
    ''' index outside 0..entries-1 it also returns False, but FrameInxStream has already been set to
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetIndices(ByVal InxFileName As String, ByVal CurrFrameIndex As Integer, ByRef FrameInxStream() As Byte) As Boolean
        If (InxFileName Is Nothing) Then Return False
        Dim InxBuff() As Byte = VI.ReadYUV(InxFileName)
        If (InxBuff Is Nothing OrElse InxBuff.Length < 8) Then Return False
        FrameInxStream = Nothing
        ' A 4004-byte file gives (4004 - 4) / 4 = 1000 entries.
        Dim NumTotalInx As Integer = CInt((InxBuff.Length - 4) / 4)
        If (CurrFrameIndex >= NumTotalInx OrElse CurrFrameIndex < 0) Then Return False
        ' Counts entries from the current frame onward: with 5000 entries and current 4500, only
        ' 500 remain, so NumInx is 500.
        Dim NumInx As Integer = Math.Min(NumTotalInx - CurrFrameIndex, NumMaxInx)
        ' Gives the current frame's position inside the window, not an absolute frame number. It
        ' is NumMaxInx once at least that many frames precede the current one; otherwise it is the
        ' current index itself, so the window begins at frame 0. IIf evaluates both branches and
        ' returns Object, which is converted to Integer here.
        Dim IndexOfStartFrame As Integer = IIf((CurrFrameIndex - NumMaxInx >= 0), NumMaxInx, CurrFrameIndex)
        ' Also window-relative: the position of the last kept frame, counted from the window's
        ' first frame.
        Dim IndexOfEndFrame As Integer = NumInx + IndexOfStartFrame - 1
        Dim CurrInxStream() As Byte = Nothing
        ' CurrInxStream is always Nothing here, so the array is always sized: 4 bytes per entry up
        ' to IndexOfEndFrame, plus 2 extra entries. Example: 5000 entries
        ' and current 3000 give start 2000, end 3999 and 16004 bytes; current 0 gives end 1999 and
        ' 8004 bytes.
        If (CurrInxStream Is Nothing) Then ReDim CurrInxStream(4 * (IndexOfEndFrame + 2) - 1)
        ' A window that starts at frame 0 is a straight prefix copy of the file. Example: 5000
        ' entries and current 500 give start 500, end 2499, and 10004 bytes copied from byte 0.
        If (IndexOfStartFrame < NumMaxInx) Then
            Array.Copy(InxBuff, 0, CurrInxStream, 0, CurrInxStream.Length)
        Else
            ' Otherwise the first 8 bytes are kept, and the rest starts at the entry for frame
            ' CurrFrameIndex - NumMaxInx. For current 3000 the copy starts at byte (1000+1)*4 =
            ' 4004, so frame 1000 lands at byte 8. That matches GetTimestamp's (k - start + 2)*4
            ' rule when start is 1000.
            Array.Copy(InxBuff, 0, CurrInxStream, 0, 8)
            Array.Copy(InxBuff, (CurrFrameIndex - IndexOfStartFrame + 1) * 4, CurrInxStream, 8, CurrInxStream.Length - 8)
        End If
        FrameInxStream = CurrInxStream
        Return True
    End Function

    ''' <summary>
    ''' Forgets the loaded window. Afterwards IsTimeStampAvailable is False, and both GetTimestamp
    ''' overloads fail because the buffer is Nothing.
    ''' </summary>
    Sub Close()
        m_FileStartTime = Nothing : m_StartFrameIndex = 0 : m_EndFrameIndex = 0 : m_NumValidInx = 0
        m_CurInxBuf = Nothing
    End Sub
End Class

Public Class Trigger

End Class

''' <summary>
''' Holds channel settings as plain fields with no checks. Camcoll starts as an empty ArrayList, so
''' it is Nothing only if a caller assigns Nothing.
''' </summary>
Public Class TVOUTClass
    Private m_Frequency As Double
    Private m_CamColl As New ArrayList
    Private m_CamList As String
    Private m_ChannelNumber As Integer
    Public Property Camcoll() As ArrayList
        Get
            Return m_CamColl
        End Get
        Set(ByVal value As ArrayList)
            m_CamColl = value
        End Set
    End Property
    Public Property ChannelNumber() As Integer
        Get
            Return m_ChannelNumber
        End Get
        Set(ByVal Value As Integer)
            m_ChannelNumber = Value
        End Set
    End Property
    Public Property CamList() As String
        Get
            Return m_CamList
        End Get
        Set(ByVal Value As String)
            m_CamList = Value
        End Set
    End Property
    Public Property Frequency() As Double
        Get
            Return m_Frequency
        End Get
        Set(ByVal Value As Double)
            m_Frequency = Value
        End Set
    End Property

End Class

''for generating the video file

Public Class UniversalVideoWriter
    ''' <summary>
    ''' Handles from the AVI calls are kept as Integers. Every method treats a value above 0 as open
    ''' and 0 as none, and the one file handle is shared by the video and audio streams.
    ''' </summary>
    Private m_pFile As Integer
    Private m_pVideoStream As Integer
    Private avi_value As Integer
    Private m_fccHandler As VI.FourCCValue
    Private m_FrameWidth As Integer
    Private m_FrameHeight As Integer
    Private m_BitCount As Integer
    ''' <summary>
    ''' Position of the next video frame. It advances only on a successful write, so FrameWritten
    ''' counts the frames written since Init.
    ''' </summary>
    Private m_FrameIndex As Integer
    Private m_FileName As String
    Private m_FrameRate As Integer
    ''' <summary>
    ''' Running byte total: video writes add sz even when the write then fails, while audio writes
    ''' add outDataLen only on success.
    ''' </summary>
    Private m_FileSize As Long
    ''' <summary>
    ''' Set only when Init completes. Each video write checks it, so a failed Init is retried on the
    ''' next write.
    ''' </summary>
    Private bInitialized As Boolean = False
    Public Const AVIERR_OK As Integer = &H0
    'audio use only 
    Dim m_isAudioInitialized As Boolean = False
    Private m_HaveAudio As Boolean
    Private m_AudioInfo As AVIShare.AVI_STREAM_INFO
    Private m_AudioWaveFormat As AVIShare.WAVEFORMATEX
    Private m_pAudioStream As Integer
    Private m_AudioIndex As Integer
    Dim m_AudioFrenquency As Integer
    ''' <summary>
    ''' Lower bound the constructor applies to the requested audio rate.
    ''' </summary>
    Dim minSamplingFreq As Integer = 4000
    Dim nTotalMiniSeconds As Integer

    ReadOnly Property FrameWritten() As Integer
        Get
            Return m_FrameIndex
        End Get
    End Property

    ''' <summary>
    ''' Writes one video frame at position m_FrameIndex, passing flag 16 for a key frame and 0
    ''' otherwise. On a non-OK result the writer is closed before the exception is raised, so the
    ''' file keeps the frames written so far.
    ''' </summary>
    Public Sub WriteB(ByVal buffer() As Byte, ByVal sz As Integer, ByVal isKey As Boolean)
        If Not bInitialized Then Init()
        Try
            avi_value = AVIShare.AVIStreamWrite(m_pVideoStream, m_FrameIndex, 1, buffer, sz, IIf(isKey, 16, 0), 0, 0)
            m_FileSize += sz
            If (avi_value = AVIERR_OK) Then m_FrameIndex += 1 Else Close() : Throw New Exception(avi_value.ToString + ": unable to write frame " + m_FrameIndex.ToString())
        Catch ex As Exception
            Throw (ex)
        End Try
    End Sub

    ''' <summary>
    ''' Works like WriteB, but the frame data is given as an Integer address, so that memory must
    ''' hold sz readable bytes for the duration of the call.
    ''' </summary>
    Public Sub Write(ByVal buffer As Integer, ByVal sz As Integer, ByVal isKey As Boolean)
        If Not bInitialized Then Init()
        Try
            avi_value = AVIShare.AVIStreamWrite(m_pVideoStream, m_FrameIndex, 1, buffer, sz, IIf(isKey, 16, 0), 0, 0)
            m_FileSize += sz
            If (avi_value = AVIERR_OK) Then m_FrameIndex += 1 Else Close() : Throw New Exception(avi_value.ToString + ": unable to write frame " + m_FrameIndex.ToString())
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only stores the settings and prepares the audio format; no file is opened until the first
    ''' write. An existing file at the path is deleted, and a failed delete is ignored.
    ''' </summary>
    Sub New(ByVal f As String, ByVal fccHandler As VI.FourCCValue, ByVal lFrameWidth As Integer, ByVal lFrameHeight As Integer, _
            ByVal lRate As Integer, ByVal lBitCount As Integer, Optional ByVal haveAudio As Boolean = False, Optional ByVal audioFreq As Integer = 0)
        m_fccHandler = fccHandler
        m_FrameWidth = lFrameWidth
        m_FrameHeight = lFrameHeight
        m_FrameRate = lRate
        m_BitCount = lBitCount
        m_FileName = f
        If System.IO.File.Exists(f) Then
            Try : System.IO.File.Delete(f) : Catch ex As Exception : End Try
        End If
        If haveAudio AndAlso audioFreq > 0 Then
            m_AudioFrenquency = audioFreq
            ' Example: a requested 3000 Hz is raised to 4000 Hz.
            If m_AudioFrenquency < minSamplingFreq Then m_AudioFrenquency = minSamplingFreq
            m_AudioWaveFormat.wFormatTag = WaveFormats.WAVE_FORMAT_PCM
            m_AudioWaveFormat.nChannels = 1
            m_AudioWaveFormat.nSamplesPerSec = m_AudioFrenquency
            m_AudioWaveFormat.wBitsPerSample = 16
            ' Mono 16-bit audio gives a block of 1 * 16 / 8 = 2 bytes, so 8000 Hz needs 8000 * 2 =
            ' 16000 bytes per second.
            m_AudioWaveFormat.nBlockAlign = m_AudioWaveFormat.nChannels * m_AudioWaveFormat.wBitsPerSample / 8
            m_AudioWaveFormat.cbSize = 0
            m_AudioWaveFormat.nAvgBytesPerSec = m_AudioWaveFormat.nSamplesPerSec * m_AudioWaveFormat.nBlockAlign
        End If
    End Sub

    ''' <summary>
    ''' Opens the file unless InitAudio already has, then creates the video stream and sets its
    ''' format. Any failure is swallowed; the video stream is released, and the file too unless an
    ''' audio stream holds it. bInitialized stays False, so the next write runs Init again.
    ''' </summary>
    Private Sub Init()
        If bInitialized Then Return
        Try

            Dim bmpInfoHeader As AVIShare.BITMAPINFOHEADER
            ' Opening is skipped when InitAudio already holds the file, so both streams go into
            ' the same file.
            If m_pFile <= 0 Then
                AVIShare.AVIFileInit()
                ' opens the AVIFile
                avi_value = AVIShare.AVIFileOpen(m_pFile, m_FileName, &H1041, 0)
                If (avi_value <> AVIERR_OK) Then Throw New Exception("unable to open avi file.")
            End If
            ' creates the stream
            Dim StreamInfo As AVIShare.AVI_STREAM_INFO
            StreamInfo = New AVIShare.AVI_STREAM_INFO
            StreamInfo.Initialize()
            StreamInfo.fccType = &H73646976 '"vids"
            StreamInfo.fccHandler = m_fccHandler
            StreamInfo.dwFlags = 0
            StreamInfo.dwCaps = 0
            StreamInfo.wPriority = 0
            StreamInfo.wLanguage = 0
            ' With dwScale 1, dwRate is frames per second, so an m_FrameRate of 25 gives 25 frames
            ' per second.
            StreamInfo.dwScale = 1
            StreamInfo.dwRate = m_FrameRate
            ' dwRate / dwScale == samples/second 
            StreamInfo.dwStart = 0
            StreamInfo.dwLength = 0
            StreamInfo.dwInitialFrames = 0
            StreamInfo.dwSuggestedBufferSize = 0
            StreamInfo.dwQuality = 1
            ' default quality value could be chosen here
            StreamInfo.dwSampleSize = 0
            StreamInfo.rcFrame.left = 0
            StreamInfo.rcFrame.top = 0
            StreamInfo.rcFrame.right = 0
            StreamInfo.rcFrame.bottom = 0
            StreamInfo.dwEditCount = 0
            StreamInfo.dwFormatChangeCount = 0
            StreamInfo.szName(0) = 0
            ' If no file handle is held, Init returns without throwing, and bInitialized stays
            ' False.
            If m_pFile > 0 Then
                avi_value = AVIShare.AVIFileCreateStream(m_pFile, m_pVideoStream, StreamInfo)

                If (avi_value <> AVIERR_OK) Then
                    Throw New Exception("Exception in AVIFileCreateStream: " + avi_value.ToString())
                End If
            Else
                Return
            End If
            ' the following code is in "Matrix movie"
            bmpInfoHeader = New AVIShare.BITMAPINFOHEADER
            ' WMV1, WMV2 and WMV3 get a hand-built 44-byte format block. Every other handler gets
            ' the plain header, with its size taken from Marshal.SizeOf.
            If Not (m_fccHandler = VI.FourCCValue.WMV1 Or m_fccHandler = VI.FourCCValue.WMV2 Or m_fccHandler = VI.FourCCValue.WMV3) Then
                bmpInfoHeader.biSize = Marshal.SizeOf(bmpInfoHeader)
                bmpInfoHeader.biWidth = m_FrameWidth
                bmpInfoHeader.biHeight = m_FrameHeight
                bmpInfoHeader.biPlanes = 1
                bmpInfoHeader.biBitCount = m_BitCount

                ' The image size assumes 3 bytes per pixel whatever m_BitCount is: 640 x 480 gives
                ' 921600.
                bmpInfoHeader.biSizeImage = m_FrameWidth * m_FrameHeight * 3
                bmpInfoHeader.biCompression = m_fccHandler
                ' sets the stream format (ticket)
                If m_pVideoStream > 0 Then
                    avi_value = AVIShare.AVIStreamSetFormat(m_pVideoStream, 0, bmpInfoHeader, bmpInfoHeader.biSize)
                    If (avi_value <> AVIERR_OK) Then Throw New Exception("Error in VideoStreamSetFormat: " + avi_value.ToString())
                Else
                    Return
                End If

            ElseIf m_fccHandler = VI.FourCCValue.WMV1 Or m_fccHandler = VI.FourCCValue.WMV2 Or m_fccHandler = VI.FourCCValue.WMV3 Then
                ' for codec WMV1,
                Dim vsize As Integer = 44
                Dim vptr As IntPtr = IntPtr.Zero
                ' The block declared as 44 bytes holds the marshalled structure at its start and
                ' four extra bytes written at offsets 40 to 43. The whole block is passed to
                ' AVIStreamSetFormat by address.
                bmpInfoHeader.biSize = vsize
                bmpInfoHeader.biWidth = m_FrameWidth
                bmpInfoHeader.biHeight = m_FrameHeight
                bmpInfoHeader.biPlanes = 1
                bmpInfoHeader.biBitCount = 24
                bmpInfoHeader.biSizeImage = m_FrameWidth * m_FrameHeight * 3
                bmpInfoHeader.biCompression = m_fccHandler
                Try
                    vptr = Marshal.AllocCoTaskMem(vsize)
                    Marshal.StructureToPtr(bmpInfoHeader, vptr, False)
                    Marshal.WriteByte(vptr, 40, &H45)
                    Marshal.WriteByte(vptr, 41, &HF9)
                    Marshal.WriteByte(vptr, 42, 0)
                    Marshal.WriteByte(vptr, 43, 1)

                    If m_pVideoStream > 0 Then
                        avi_value = AVIShare.AVIStreamSetFormat(m_pVideoStream, 0, vptr.ToInt32(), vsize)
                        If (avi_value <> AVIERR_OK) Then
                            Throw New Exception("Error in VideoStreamSetFormat: " + avi_value.ToString())
                        End If
                    Else
                        Return
                    End If
                Catch ex As Exception
                    Throw ex
                Finally
                    ' The unmanaged block is freed whether or not the format call succeeds.
                    If Not vptr.Equals(IntPtr.Zero) Then Marshal.FreeCoTaskMem(vptr)
                End Try
            Else
                bInitialized = False
                Return
            End If
            ' This is reached only after the stream and its format are set, so the frame count
            ' restarts at 0.
            m_FrameIndex = 0
            bInitialized = True
        Catch ex As Exception
            ' An existing audio stream keeps the file open. Only when there is none are the file
            ' handle and the AVIFile library released.
            If m_pVideoStream > 0 Then AVIShare.AVIStreamRelease(m_pVideoStream)
            If m_pAudioStream <= 0 Then
                If m_pFile > 0 Then
                    AVIShare.AVIFileRelease(m_pFile)
                    AVIShare.AVIFileExit()
                End If
                m_pFile = 0
            End If
            m_pVideoStream = 0
        End Try
        ' end of "Matrix movie" code
    End Sub

    ''' <summary>
    ''' Appends numSamples samples at SampleIndex. On success it advances SampleIndex and adds
    ''' outDataLen to filesize, so repeated calls with the same variables write back to back. With
    ''' no audio stream it writes nothing and still returns True. A non-OK result or an exception
    ''' returns False and leaves the counters unchanged.
    ''' </summary>
    Public Function WriteAudioSample( _
      ByVal pOutData As Integer, ByVal outDataLen As Integer, _
      ByRef SampleIndex As Integer, ByVal numSamples As Integer, ByVal keyFrmFlag As Integer, _
      ByRef nAudioSamplesWritten As Integer, ByRef nAudioBytesWritten As Integer, _
      ByRef filesize As Integer) As Boolean
        Try
            If (m_pAudioStream > 0) Then
                'this function will accumulate the nsample written
                avi_value = AVIShare.AVIStreamWrite(m_pAudioStream, SampleIndex, numSamples, pOutData, outDataLen, keyFrmFlag, nAudioSamplesWritten, nAudioBytesWritten)
                If (avi_value = AVIERR_OK) Then
                    SampleIndex = SampleIndex + numSamples
                    filesize = filesize + outDataLen
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Does the same as the address overload, but the sample data is passed as a byte array.
    ''' </summary>
    Public Function WriteAudioSample( _
     ByVal pOutData() As Byte, ByVal outDataLen As Integer, _
     ByRef SampleIndex As Integer, ByVal numSamples As Integer, ByVal keyFrmFlag As Integer, _
     ByRef nAudioSamplesWritten As Integer, ByRef nAudioBytesWritten As Integer, _
     ByRef filesize As Integer) As Boolean
        Try
            If (m_pAudioStream > 0) Then
                'this function will accumulate the nsample written
                avi_value = AVIShare.AVIStreamWrite(m_pAudioStream, SampleIndex, numSamples, pOutData, outDataLen, keyFrmFlag, nAudioSamplesWritten, nAudioBytesWritten)
                If (avi_value = AVIERR_OK) Then
                    SampleIndex = SampleIndex + numSamples
                    filesize = filesize + outDataLen
                Else
                    Return False
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs until an audio stream is set up; on failure a partly created stream is released and
    ''' the error is passed on. It opens the file itself if video Init has not, so either stream may
    ''' be created first.
    ''' </summary>
    Private Sub InitAudio()
        If m_isAudioInitialized Then
            Return
        End If
        Try
            If m_pFile <= 0 Then
                'init the module
                AVIShare.AVIFileInit()
                ' opens the AVIFile
                avi_value = AVIShare.AVIFileOpen(m_pFile, m_FileName, &H1041, 0)
                If (avi_value <> AVIERR_OK) Then
                    Throw New Exception("unable to open avi file.")
                End If
            End If
            ' creates the stream

            If m_pFile > 0 Then
                m_AudioInfo.fccType = &H73647561 '"auds"
                ' dwRate / dwScale gives the sample rate: 8000 Hz with 2-byte blocks gives 16000 /
                ' 2 = 8000 samples per second, each sample 2 bytes.
                m_AudioInfo.dwScale = m_AudioWaveFormat.nBlockAlign
                m_AudioInfo.dwRate = m_AudioWaveFormat.nSamplesPerSec * m_AudioWaveFormat.nBlockAlign
                m_AudioInfo.dwSampleSize = m_AudioWaveFormat.nBlockAlign
                m_AudioInfo.dwQuality = -1

                avi_value = AVIShare.AVIFileCreateStream(m_pFile, m_pAudioStream, m_AudioInfo)
                If avi_value <> AVIERR_OK Then Throw New Exception("unable to create audio stream.")

                'Set audio format
                Dim ptr As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(m_AudioWaveFormat))
                Marshal.StructureToPtr(m_AudioWaveFormat, ptr, True)
                avi_value = AVIShare.AVIStreamSetFormat(m_pAudioStream, 0, ptr.ToInt32(), Marshal.SizeOf(m_AudioWaveFormat))
                Marshal.FreeCoTaskMem(ptr)
                If avi_value <> AVIERR_OK Then Throw New Exception("unable to set audio stream format.")
                ' Starting at the stream's current length makes later writes append rather than
                ' overwrite.
                m_AudioIndex = AVIShare.AVIStreamLength(m_pAudioStream)
            Else
                Return
            End If
        Catch ex As Exception
            If m_pAudioStream > 0 Then AVIShare.AVIStreamRelease(m_pAudioStream)
            m_pAudioStream = 0
            Throw
        Finally
            ' The flag follows whether a stream handle exists, so a failed attempt leaves it
            ' False, and the next audio write tries again.
            m_isAudioInitialized = m_pAudioStream > 0
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the audio stream on first use; any error from that setup propagates to the caller.
    ''' It then writes sz bytes at m_AudioIndex with flag 16. The sample count is the byte count
    ''' divided by 2 for 16-bit audio: 3200 bytes give 1600 samples, and an odd 3201 gives 1600.5,
    ''' which converts to 1600 by rounding to even.
    ''' </summary>
    Public Sub WriteAudioUncompressed(ByVal AudioAddr As Integer, ByVal sz As Integer)
        InitAudio()
        Dim bResult As Boolean
        Dim nSamples As Integer = sz * 8 / m_AudioWaveFormat.wBitsPerSample
        Dim samplewritten As Integer
        Dim bytewritten As Integer
        bResult = WriteAudioSample(AudioAddr, sz, m_AudioIndex, nSamples, 16, samplewritten, bytewritten, m_FileSize)
        If Not bResult Then
            Throw New Exception(avi_value.ToString + ": unable to write audio frame " + m_AudioIndex.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Byte-array form of the same write; the arithmetic and error handling match the address
    ''' overload.
    ''' </summary>
    Public Sub WriteAudioUncompressed(ByVal AudioAddr As Byte(), ByVal sz As Integer)
        InitAudio()
        Dim bResult As Boolean
        Dim nSamples As Integer = sz * 8 / m_AudioWaveFormat.wBitsPerSample
        Dim samplewritten As Integer
        Dim bytewritten As Integer
        bResult = WriteAudioSample(AudioAddr, sz, m_AudioIndex, nSamples, 16, samplewritten, bytewritten, m_FileSize)
        If Not bResult Then
            Throw New Exception(avi_value.ToString + ": unable to write audio frame " + m_AudioIndex.ToString())
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless video Init completed or a file is held. AVIFileExit runs only while a file handle is held.
    ''' </summary>
    Public Sub Close()
        If Not bInitialized AndAlso m_pFile <= 0 Then Return
        Try
            ' Streams are released before the file that holds them.
            If m_pVideoStream > 0 Then AVIShare.AVIStreamRelease(m_pVideoStream)
            If m_pAudioStream > 0 Then AVIShare.AVIStreamRelease(m_pAudioStream)
            If m_pFile > 0 Then
                AVIShare.AVIFileRelease(m_pFile)
                AVIShare.AVIFileExit()
            End If
        Catch ex As Exception
        Finally
            ' Handles are zeroed even if a release throws, so a second Close makes no further
            ' release calls.
            m_pVideoStream = 0 : m_pFile = 0 : m_pAudioStream = 0
        End Try
    End Sub

End Class
