' Encodes video frames to Windows Media Video through the native WMVEncoder.dll and stores them in
' an AVI file through the AVI file calls AVIFileOpen, AVIFileCreateStream and AVIStreamSetFormat.
' The constructor only records dimensions, format, frame rate and quality. The file, output
' buffer, encoder and AVI stream are created lazily by Init on the first write call, under
' m_Locker. Each write hands one raw frame to VE_Enc, which fills m_outBuffer, and the encoded
' bytes are appended as one AVI sample, flagged as a key frame when the encoder reports one. Close
' finishes through the base class and then releases the encoder and buffer.
Imports System.Runtime.InteropServices
Imports System.Threading

Public Class WMVOBJWriter : Inherits VideoWriter
    ''' <summary>
    ''' Packs the four characters with the first one in the lowest byte, the order in which a FourCC
    ''' appears in memory on a little-endian machine.
    ''' </summary>
    Public WMV3FOURCC As Integer = (Asc("W"c) Or (Asc("M"c) << 8) Or (Asc("V"c) << 16) Or (Asc("3"c) << 24))
    Const MinKeyFrameInterval = 1000        '//minimum distance between Key Frames in ms
    Const MaxKeyFrameInterval = 10000       '//maximum distance between Key Frames in ms
    Dim nTotalSeconds As Double = 0.0F
    ''' <summary>
    ''' Key-frame gap in milliseconds handed to VE_Init; it stays 5000 until Init replaces it with
    ''' RecalibrateGOPInterval's result.
    ''' </summary>
    Dim keygapms As Integer = 5000
    Dim m_lQuality As Integer

    ''' <summary>
    ''' Passed to VE_Init and tested after every encode. With 0, this class creates the stream and
    ''' writes each encoded frame through WriteVideoSample. With 1, the encoder's own handles are
    ''' taken through VE_SetAviFileHandle and VE_GetpAviStream, and the write path skips
    ''' WriteVideoSample.
    ''' </summary>
    Dim m_enWriteAviFile As Integer

    Private Declare Function VE_Init Lib "WMVEncoder.dll" Alias "VE_Init" (ByVal AviFileHandle As Integer, _
                                                                           ByVal FourCC As Integer, _
                                                                           ByVal bitCount As Short, _
                                                                           ByVal Width As Integer, _
                                                                           ByVal Height As Integer, _
                                                                           ByVal Rate As Integer, _
                                                                           ByVal iKyeDist As Integer, _
                                                                           ByVal iVBRQuality As Integer, _
                                                                           ByVal enWriteAviFile As Integer) As UInteger

    ''' <summary>
    ''' Both declarations bind the same export. This one takes the source frame as an address, and
    ''' the next lets the marshaller pass a managed Byte array's data directly.
    ''' </summary>
    Private Declare Function VE_Enc Lib "WMVEncoder.dll" Alias "VE_Enc" (ByVal hCodec As UInteger, _
                                                                         ByVal SrcData As Integer, _
                                                                         ByVal SrcLength As Integer, _
                                                                         ByVal DstData As Integer, _
                                                                         ByRef DstLength As Integer, _
                                                                         ByRef IsKeyFrame As Boolean) As Integer

    Private Declare Function VE_Enc Lib "WMVEncoder.dll" Alias "VE_Enc" (ByVal hCodec As UInteger, _
                                                                         ByVal SrcData As Byte(), _
                                                                         ByVal SrcLength As Integer, _
                                                                         ByVal DstData As Integer, _
                                                                         ByRef DstLength As Integer, _
                                                                         ByRef IsKeyFrame As Boolean) As Integer


    Private Declare Function VE_GetAviFileHandle Lib "WMVEncoder.dll" Alias "VE_GetAviFileHandle" (ByVal hCodec As UInteger, _
                                                                                           ByRef lFileHandle As Integer) As Integer

    Private Declare Function VE_SetAviFileHandle Lib "WMVEncoder.dll" Alias "VE_SetAviFileHandle" (ByVal hCodec As UInteger, _
                                                                           ByVal aviFileHandle As Integer) As Integer

    Private Declare Function VE_GetpAviStream Lib "WMVEncoder.dll" Alias "VE_GetpAviStream" (ByVal hCodec As UInteger, _
                                                                           ByRef paviStream As Integer) As Integer


    Private Declare Function VE_Release Lib "WMVEncoder.dll" Alias "VE_Release" (ByVal hCodec As UInteger) As Integer

    ''' <summary>
    ''' Computes 15000 divided by the frame rate in milliseconds, then clamps it to 1000..10000. At
    ''' 5 fps it gives 3000. At 7 fps, 2142.86 rounds to 2143. At 30 fps, 500 is raised to 1000, and
    ''' at 1 fps, 15000 is lowered to 10000. A frame rate of 0 gives an infinite quotient that CInt
    ''' cannot convert, so it throws, and Init reports that as a codec initialization error.
    ''' </summary>
    Private Function RecalibrateGOPInterval(ByVal fr As Integer) As Integer
        Dim recalib As Integer = Math.Min(MaxKeyFrameInterval, Math.Max(MinKeyFrameInterval, CInt(15000 / fr)))    '//contrain a reasonable number into [MinKeyFrameInterval, MaxKeyFrameInterval]
        Return recalib
    End Function

    ''' <summary>
    ''' lIsAudioCompressed arrives as an Integer and is passed on as a Boolean, where any nonzero
    ''' value means compressed. lRate and lScale default to 0, which later makes WmvAviStreamInit
    ''' derive the stream rate from the frame rate.
    ''' </summary>
    Public Sub New(ByVal f As String, ByVal lFrameWidth As Integer, ByVal lFrameHeight As Integer, _
                                            ByVal streamFourCC As Integer, ByVal bpp As Short, ByVal frmRate As Integer, ByVal lCameraID As Integer, _
                                            ByVal lHaveAudio As Boolean, ByVal lAudioFrenquency As Integer, ByVal lQuality As Integer, _
                                            Optional ByVal lIsAudioCompressed As Integer = 0, Optional ByVal lRate As Integer = 0, Optional ByVal lScale As Integer = 0)
        MyBase.New(f)

        InitWriter(f, lFrameWidth, lFrameHeight, frmRate, lCameraID, lHaveAudio, lAudioFrenquency, lIsAudioCompressed <> 0, lRate, lScale)
        m_bpp = bpp
        ' Me(...) calls the class's default member to get the raw frame size from width, height,
        ' FourCC and bpp. Init recomputes the size if this value is not positive.
        m_FrameSize = Me(m_FrameWidth, m_FrameHeight, streamFourCC, bpp)
        m_inVideoFormatFourcc = streamFourCC
        m_lQuality = lQuality


    End Sub


    ''' <summary>
    ''' Fills the AVI stream header and writes the WMV3 video format for the stream. Init calls it
    ''' only when m_enWriteAviFile is 0, after the file is open and m_FrameSize is known, because
    ''' m_FrameSize becomes the suggested buffer size.
    ''' </summary>
    Private Sub WmvAviStreamInit()
        Try


            m_AVInfo.Initialize()
            m_AVInfo.fccType = 1935960438 '("vids")//stream type
            m_AVInfo.fccHandler = WMV3FOURCC

            m_AVInfo.dwFlags = 0
            m_AVInfo.dwCaps = 0
            m_AVInfo.wPriority = 0
            m_AVInfo.wLanguage = 0
            '//These two parameters decide the frame rate.
            '//You have to ensure that dwRate/dwScale equals
            '//to the frameRate you desired.
            If ((m_dwRate > 0) And (m_dwScale > 0)) Then    'this is for the IP stream, have actual FPS.
                m_AVInfo.dwScale = m_dwScale
                m_AVInfo.dwRate = m_dwRate
            Else
                ' With dwScale fixed at 1,000,000, 25 fps gives a dwRate of 25,000,000, so the
                ' ratio is exactly the integer frame rate.
                m_AVInfo.dwScale = 1000000
                m_AVInfo.dwRate = m_FrameRate * m_AVInfo.dwScale
            End If

            m_AVInfo.dwStart = 0
            m_AVInfo.dwLength = 0
            m_AVInfo.dwInitialFrames = 0
            '//Here when you set suggestedBufferSize too big, it also
            '//takes up lots of disk space. You have to set it carefully.
            '//The suggestedBufferSize less than actual frameSize will
            '//fail when you play back avi using media player due to
            '//buffer overflow.
            m_AVInfo.dwSuggestedBufferSize = m_FrameSize
            m_AVInfo.dwQuality = 1
            m_AVInfo.dwSampleSize = 0
            m_AVInfo.rcFrame.top = 0
            m_AVInfo.rcFrame.left = 0
            m_AVInfo.rcFrame.bottom = m_FrameHeight
            m_AVInfo.rcFrame.right = m_FrameWidth
            m_AVInfo.dwEditCount = 0
            m_AVInfo.dwFormatChangeCount = 0
            m_AVInfo.szName(0) = 0

            ' Without an open file no stream is created, and Init's later handle check then
            ' rejects the writer.
            If (m_pFile > 0) Then
                avi_value = AVIFileCreateStream(m_pFile, m_pStream, m_AVInfo)
                If (avi_value <> 0) Then Throw New Exception("Exception in AVIFileCreateStream: " & avi_value.ToString)
            End If

            '//write avi stream format
            Dim infoSize As Integer = 44
            Dim bufBmpInfo As IntPtr = IntPtr.Zero
            Dim bmpInfo As BITMAPINFOHEADER
            bmpInfo.biSize = infoSize
            bmpInfo.biWidth = m_FrameWidth
            bmpInfo.biHeight = m_FrameHeight
            bmpInfo.biPlanes = 1
            bmpInfo.biBitCount = 24
            ' Sized as 24-bit RGB at 3 bytes per pixel, so 640 x 480 gives 921,600.
            bmpInfo.biSizeImage = m_FrameWidth * m_FrameHeight * 3
            bmpInfo.biCompression = WMV3FOURCC   '0x33564D57 in hex, "WMV3"

            Try
                bufBmpInfo = Marshal.AllocCoTaskMem(infoSize)
                ' fDeleteOld is False because the block was just allocated and holds no earlier
                ' structure to release.
                Marshal.StructureToPtr(bmpInfo, bufBmpInfo, False)

                Marshal.WriteByte(bufBmpInfo, 40, CByte(&H45))
                Marshal.WriteByte(bufBmpInfo, 41, CByte(&HF9))
                Marshal.WriteByte(bufBmpInfo, 42, CByte(&H0))
                Marshal.WriteByte(bufBmpInfo, 43, CByte(&H1))

                ';if you set bpp=8, then you need also use AVIStreamSetFormat set up pallete.
                ';Here I only set bpp equal to 24, so no palette is needed.
                If m_pStream > 0 Then
                    avi_value = AVIStreamSetFormat(m_pStream, 0, bufBmpInfo.ToInt32, infoSize)
                    ' The block is freed and zeroed before the throw so that the Finally below,
                    ' which frees any non-zero pointer, does not free it a second time.
                    If (avi_value <> 0) Then
                        If Not (bufBmpInfo.Equals(IntPtr.Zero)) Then
                            Marshal.FreeCoTaskMem(bufBmpInfo)
                            bufBmpInfo = IntPtr.Zero
                        End If
                        Throw New Exception("Error in VideoStreamSetFormat: " & avi_value.ToString)
                    End If
                End If
                ' Return still passes through Finally, which frees the format block once
                ' AVIStreamSetFormat has returned.
                Return
            Catch ex As Exception
                Throw ex
            Finally
                If Not (bufBmpInfo.Equals(IntPtr.Zero)) Then
                    Marshal.FreeCoTaskMem(bufBmpInfo)
                End If
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns at once if the writer is already initialized. Otherwise it opens the file only when
    ''' m_pFile is still 0, allocates the output buffer, creates the encoder and stream, and sets
    ''' m_isVideoInitialized only after every step has succeeded.
    ''' </summary>
    Private Sub Init()
        If m_isVideoInitialized Then Return

        Try

            ' Serializes initialization with any other code that holds m_Locker; Finally releases
            ' the lock on both success and failure.
            Monitor.Enter(m_Locker)

            ' The start time and file name are taken when the first frame arrives, not when the
            ' writer is constructed.
            m_RecStartTime = System.DateTime.Now
            CheckFileName(System.DateTime.Now)

            If (0 = m_pFile) Then
                AVIFileInit()   ' INIT AVI
                avi_value = AVIFileOpen(m_pFile, m_FileName, 4161, 0)
                If avi_value <> 0 Then
                    Throw New Exception("unable to open avi file.")
                End If

            End If

            If (m_FrameSize <= 0) Then
                m_FrameSize = Me(m_FrameWidth, m_FrameHeight, m_inVideoFormatFourcc, m_bpp)
            End If

            ' Any buffer left from an earlier attempt is freed first so that a retry does not leak
            ' it. The new buffer is twice the raw frame size to leave room for encoder output, so
            ' a frame size of 921,600 gives 1,843,200 bytes.
            If Not (m_outBuffer.Equals(IntPtr.Zero)) Then
                Marshal.FreeCoTaskMem(m_outBuffer)
                m_outBuffer = IntPtr.Zero
            End If
            m_outBuffer = Marshal.AllocCoTaskMem(m_FrameSize * 2)


            'Constant FPS Alternative
            'Determine and recalibrate the distance between I-Frames
            keygapms = RecalibrateGOPInterval(m_FrameRate)

            'Initialize Encoder
            m_enWriteAviFile = 0
            ' VE_Init returns 0 on failure, which the next line checks. A nonzero value is the
            ' codec handle that every later VE_ call takes.
            m_Codec = VE_Init(m_pFile, m_inVideoFormatFourcc, CShort(m_bpp), m_FrameWidth, m_FrameHeight, m_FrameRate, keygapms, m_lQuality, m_enWriteAviFile)
            If (m_Codec.Equals(UInteger.Parse(0))) Then
                Throw New Exception("Fail to construct encoder")
            End If

            If 1 = m_enWriteAviFile Then
                'Get AVI File handle and PAviStream
                VE_SetAviFileHandle(m_Codec, m_pFile)
                VE_GetpAviStream(m_Codec, m_pStream)
            Else
                WmvAviStreamInit()

            End If


            ' On either path, both handles must be positive before the writer counts as
            ' initialized; otherwise the catch releases what was built.
            If 0 >= m_pFile Or 0 >= m_pStream Then
                Throw New Exception("Invalid avi file/stream handle")
            End If

            m_isVideoInitialized = True
        Catch ex As System.Exception
            ' Close does nothing for a writer that never initialized, so the encoder and buffer
            ' built so far are released here. The file handle stays for the next Init to reuse.
            If Not m_Codec.Equals(UInteger.Parse(0)) Then VE_Release(m_Codec)
            m_Codec = UInteger.Parse(0)
            If Not m_outBuffer.Equals(IntPtr.Zero) Then Marshal.FreeCoTaskMem(m_outBuffer)
            m_outBuffer = IntPtr.Zero
            ' The original exception's message is not carried into this one.
            Throw New Exception("WMV codec initialization Error!")
        Finally
            Monitor.Exit(m_Locker)
        End Try


    End Sub

    ''' <summary>
    ''' Encodes one frame given as an unmanaged pointer of sz bytes. Key frames are decided by the
    ''' encoder, which reports them in m_isKeyFrm, not by the isKeyFrame argument.
    ''' </summary>
    Public Overrides Sub WriteP(ByVal buffer As System.IntPtr, ByVal sz As Integer, Optional ByVal isKeyFrame As Boolean = False)
        If Not m_isVideoInitialized Then
            Init()
        End If
        If Not m_Codec.Equals(UInteger.Parse(0)) Then 'should also return from here but...
            Try

                m_outBufferLen = 0
                m_isKeyFrm = False
                Dim encResult As Integer = VE_Enc(m_Codec, buffer.ToInt32, sz, m_outBuffer.ToInt32, m_outBufferLen, m_isKeyFrm)
                ' A nonzero encoder result drops the frame quietly: nothing is written, counted or
                ' thrown.
                If 0 = encResult Then


                    ' Flag 16 marks the sample as a key frame in the AVI index. A frame with no
                    ' encoder output, or any frame when the encoder writes the file itself, takes
                    ' the Else branch, where only the frame counter and the raw byte count
                    ' advance.
                    If 0 = m_enWriteAviFile AndAlso m_outBufferLen > 0 Then
                        Dim nFrmFlag As Integer = 0
                        If m_isKeyFrm Then
                            nFrmFlag = 16
                        End If

                        ' m_FileSize grows by the encoded bytes here but by the raw input size sz
                        ' in the Else branch, so it tracks an approximate rather than exact output
                        ' size.
                        m_FileSize += m_outBufferLen

                        If Not WriteVideoSample(m_pStream, m_outBuffer.ToInt32, m_outBufferLen, m_FrameIndex, nFrmFlag, nVideoSamplesWritten, nVideoBytesWritten) Then

                            Throw New Exception("unable to write frame " & m_FrameIndex.ToString)
                        End If
                    Else
                        m_FrameIndex += 1
                        m_FileSize += sz
                    End If

                End If
            Catch ex As Exception
                ' Every failure, including a failed WriteVideoSample, adds 10000 to m_FileSize
                ' before a generic exception replaces the original.
                m_FileSize += 10000
                Throw New Exception("Windows Media Video encoder unable to write frame!")
            End Try
        End If

        m_EndTime = System.DateTime.Now
    End Sub

    ''' <summary>
    ''' Encodes a managed frame and may adopt the rate and dimensions from the caller. A null
    ''' buffer, or one shorter than m_FrameSize, is ignored. Any positive rate replaces m_FrameRate;
    ''' before Init this decides keygapms and the AVI rate, but after Init it no longer changes the
    ''' encoder or the stream header.
    ''' </summary>
    Public Overrides Sub WriteB(ByVal buffer() As Byte, ByVal sz As Integer, ByVal rate As Integer, ByVal w As Integer, ByVal h As Integer)
        If (buffer Is Nothing) Then Return
        If (buffer.Length < m_FrameSize) Then Return

        If rate > 0 Then
            m_FrameRate = rate
        End If
        ' Once dimensions are known, a frame of another size throws instead of being encoded.
        ' While m_FrameWidth and m_FrameHeight are still 0, the first call's w and h are adopted.
        If m_FrameWidth > 0 And m_FrameHeight > 0 Then
            If ((m_FrameWidth <> w) Or (m_FrameHeight <> h)) Then
                Throw New Exception("Resolution Changed.")
            End If
        End If
        If w > 0 AndAlso h > 0 Then
            m_FrameWidth = w
            m_FrameHeight = h
        End If


        If Not m_isVideoInitialized Then
            Init()
        End If
        If Not m_Codec.Equals(UInteger.Parse(0)) Then
            Try
                m_outBufferLen = 0
                m_isKeyFrm = False
                ' This overload passes buffer.Length, not sz, as the source length; sz only feeds
                ' the byte count in the Else branch.
                Dim encResult As Integer = VE_Enc(m_Codec, buffer, buffer.Length, m_outBuffer.ToInt32, m_outBufferLen, m_isKeyFrm)
                If 0 = encResult Then


                    If 0 = m_enWriteAviFile AndAlso m_outBufferLen > 0 Then
                        Dim nFrmFlag As Integer = 0
                        If m_isKeyFrm Then
                            nFrmFlag = 16
                        End If

                        m_FileSize += m_outBufferLen

                        If Not WriteVideoSample(m_pStream, m_outBuffer.ToInt32, m_outBufferLen, m_FrameIndex, nFrmFlag, nVideoSamplesWritten, nVideoBytesWritten) Then

                            Throw New Exception("unable to write frame " & m_FrameIndex.ToString)
                        End If
                    Else
                        m_FrameIndex += 1
                        m_FileSize += sz
                    End If

                End If
            Catch ex As System.Exception
                m_FileSize += 10000
                Throw New Exception("Windows Media Video encoder unable to write frame!")
            End Try
        End If
        m_EndTime = System.DateTime.Now
    End Sub

    ''' <summary>
    ''' Follows the same flow as WriteP, with the frame address given as a 32-bit integer.
    ''' </summary>
    Public Overrides Sub Write(ByVal buffer As System.Int32, ByVal sz As Integer, Optional ByVal isKeyFrame As Boolean = False)
        If Not m_isVideoInitialized Then
            Init()
        End If
        If Not m_Codec.Equals(UInteger.Parse(0)) Then
            Try
                m_outBufferLen = 0
                m_isKeyFrm = False
                Dim encResult As Integer = VE_Enc(m_Codec, buffer, sz, m_outBuffer.ToInt32, m_outBufferLen, m_isKeyFrm)
                If 0 = encResult Then


                    If 0 = m_enWriteAviFile AndAlso m_outBufferLen > 0 Then
                        Dim nFrmFlag As Integer = 0
                        If m_isKeyFrm Then
                            nFrmFlag = 16
                        End If

                        m_FileSize += m_outBufferLen

                        If Not WriteVideoSample(m_pStream, m_outBuffer.ToInt32, m_outBufferLen, m_FrameIndex, nFrmFlag, nVideoSamplesWritten, nVideoBytesWritten) Then

                            Throw New Exception("unable to write frame " & m_FrameIndex.ToString)
                        End If
                    Else
                        m_FrameIndex += 1
                        m_FileSize += sz
                    End If

                End If
            Catch ex As System.Exception
                m_FileSize += 10000
                Throw New Exception("Windows Media Video encoder unable to write frame!")
            End Try
        End If
        m_EndTime = System.DateTime.Now
    End Sub
    ''' <summary>
    ''' Sends exactly m_FrameSize bytes to the encoder, so any bytes in the array beyond m_FrameSize
    ''' are not encoded.
    ''' </summary>
    Public Overrides Sub WriteB(ByVal buffer() As Byte, ByVal sz As Integer, Optional ByVal isKeyFrame As Boolean = False)
        If (buffer Is Nothing) Then Return
        If (buffer.Length < m_FrameSize) Then Return

        If Not m_isVideoInitialized Then
            Init()
        End If
        If Not m_Codec.Equals(UInteger.Parse(0)) Then 'should also return from here but...
            Try
                Dim encResult As Integer = VE_Enc(m_Codec, buffer, m_FrameSize, m_outBuffer.ToInt32, m_outBufferLen, m_isKeyFrm)
                If 0 = encResult Then


                    If 0 = m_enWriteAviFile AndAlso m_outBufferLen > 0 Then
                        Dim nFrmFlag As Integer = 0
                        If m_isKeyFrm Then
                            nFrmFlag = 16
                        End If

                        m_FileSize += m_outBufferLen

                        If Not WriteVideoSample(m_pStream, m_outBuffer.ToInt32, m_outBufferLen, m_FrameIndex, nFrmFlag, nVideoSamplesWritten, nVideoBytesWritten) Then

                            Throw New Exception("unable to write frame " & m_FrameIndex.ToString)
                        End If
                    Else
                        m_FrameIndex += 1
                        m_FileSize += sz
                    End If

                End If
            Catch ex As System.Exception
                m_FileSize += 10000
                Throw New Exception("Windows Media Video encoder unable to write frame!")
            End Try
        End If

        m_EndTime = System.DateTime.Now

    End Sub


    ''' <summary>
    ''' Does nothing if the writer was never initialized. It runs the base Close first, then
    ''' AdjustPlaybackSpeed with the frame count reached, then releases the encoder and output
    ''' buffer. Errors are passed on, and the file and stream handles are zeroed in every case.
    ''' </summary>
    Public Overrides Sub Close(ByVal SaveDB As Boolean, ByVal DBType As DataBaseType, Optional ByVal ActualFrameRate As Integer = -1)
        If Not m_isVideoInitialized Then Return
        Try
            MyBase.Close(SaveDB, DBType, ActualFrameRate)

            AdjustPlaybackSpeed(m_FrameIndex)

            If Not m_Codec.Equals(UInteger.Parse(0)) Then
                VE_Release(m_Codec)
                m_Codec = UInteger.Parse(0)
            End If


            If Not m_outBuffer.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(m_outBuffer)
                m_outBuffer = IntPtr.Zero
            End If

        Catch ex As System.Exception
            ' A plain Throw keeps the original exception and its stack trace, and Finally still
            ' runs afterward.
            Throw
        Finally
            m_AudioStream = 0
            m_pStream = 0
            m_pFile = 0
        End Try
    End Sub
End Class
