' Wraps a Video for Windows compressor from msvfw32.dll to turn raw frames into MJPEG frames. The
' constructor builds the input BITMAPINFOHEADER, opens the codec for fast compression and asks it
' for the output format, which is kept in unmanaged memory. The first call to a Compress method
' then allocates the output buffer and sends ICM_COMPRESS_BEGIN, once for the object's lifetime.
' Each frame is compressed as a keyframe, and its compressed length is read back from biSizeImage
' in the output format header. Close releases the codec and the unmanaged blocks, so it must come
' after the last compression.
Imports System.Runtime.InteropServices
Public Class CompressorMJPEG
    Implements CompressorInterface
    Private Declare Function ICOpen Lib "msvfw32.dll" (ByVal fccType As Integer, ByVal fccHandler As Integer, ByVal wMode As Integer) As Integer
    Private Declare Function ICClose Lib "msvfw32.dll" (ByVal hic As Integer) As Integer
    Private Declare Function ICSendMessage Lib "msvfw32.dll" (ByVal hic As Integer, ByVal msg As Short, ByVal dw1 As Integer, ByVal dw2 As Integer) As Integer
    ''' <summary>
    ''' Two declarations of the same export: this one takes the pixel data as an unmanaged address,
    ''' the next as a managed Byte array that the runtime marshals.
    ''' </summary>
    Private Declare Function ICCompress Lib "msvfw32.dll" (ByVal hic As Integer, ByVal dwFlags As Integer, ByVal lpbiOutput As Integer, ByVal lpData As Integer, ByVal lpbiInput As Integer, ByVal lpBits As Integer, ByRef lpckid As Integer, ByRef lpdwFlags As Integer, ByVal lFrameNum As Integer, ByVal dwFrameSize As Integer, ByVal dwQuality As Integer, ByVal lpbiPrev As Integer, ByVal lpPrev As Integer) As Integer
    Private Declare Function ICCompress Lib "msvfw32.dll" (ByVal hic As Integer, ByVal dwFlags As Integer, ByVal lpbiOutput As Integer, ByVal lpData As Integer, ByVal lpbiInput As Integer, ByVal lpBits() As Byte, ByRef lpckid As Integer, ByRef lpdwFlags As Integer, ByVal lFrameNum As Integer, ByVal dwFrameSize As Integer, ByVal dwQuality As Integer, ByVal lpbiPrev As Integer, ByVal lpPrev As Integer) As Integer
    Private Declare Function ICImageCompress Lib "msvfw32.dll" (ByVal hic As Integer, ByVal uiFlags As Short, ByRef lpbiIn As VI.BITMAPINFOHEADER, ByVal lpBits As Integer, ByVal lpbiOut As Integer, ByVal lQuality As Integer, ByRef plSize As Integer) As Integer

    Private Const ICMODE_COMPRESS As Integer = 1
    Private Const ICMODE_DECOMPRESS As Integer = 2
    Private Const ICMODE_FASTDECOMPRESS As Integer = 3
    Private Const ICMODE_QUERY As Integer = 4
    Private Const ICMODE_FASTCOMPRESS As Integer = 5
    Private Const ICMODE_DRAW As Integer = 8

    Private Const ICCOMPRESS_KEYFRAME As Integer = &H1
    Private Const ICERR_OK As Integer = 0
    Private Const DRV_USER As Integer = 16384

    Private Const ICM_USER As Integer = (DRV_USER + &H0)
    Private Const ICM_COMPRESS_GET_FORMAT As Integer = (ICM_USER + 4)
    Private Const ICM_COMPRESS_GET_SIZE As Integer = (ICM_USER + 5)
    Private Const ICM_COMPRESS_BEGIN As Integer = (ICM_USER + 7)
    Private Const ICM_COMPRESS As Integer = (ICM_USER + 8)
    Private Const ICM_COMPRESS_END As Integer = (ICM_USER + 9)

    ''' <summary>
    ''' Quality requests are clamped into 50..100. MAXMJPEGQUALITY is also reused below as the byte
    ''' count a compressed frame must exceed.
    ''' </summary>
    Private Const MINMJPEGQUALITY As Integer = 50
    Private Const MAXMJPEGQUALITY As Integer = 100


    Private m_bmih_in As VI.BITMAPINFOHEADER
    ''' <summary>
    ''' Output format as the codec fills it in: the 40-byte BITMAPINFOHEADER layout followed by JPEG
    ''' extension fields. Only biSizeImage is read, as the compressed frame length.
    ''' </summary>
    Structure BITMAPINFOHEADER_MJPEG
        Public biSize As Int32
        Public biWidth As Int32
        Public biHeight As Int32
        Public biPlanes As Int16
        Public biBitCount As Int16
        Public biCompression As Int32
        Public biSizeImage As Integer
        Public biXPelsPerMeter As Integer
        Public biYPelsPerMeter As Integer
        Public biClrUsed As Integer
        Public biClrImportant As Integer
        Public biExtDataOffset As Integer
        Public JPEGSize As Integer
        Public JPEGProcess As Integer
        Public JPEGColorSpaceID As Integer
        Public JPEGBitsPerSample As Integer
        Public JPEGHSubSampling As Integer
        Public JPEGVSubSampling As Integer
    End Structure
    Private m_bmih_out As BITMAPINFOHEADER_MJPEG
    Private m_fccHandler As Integer
    Private m_hicd As Integer
    ''' <summary>
    ''' Codec handle from ICOpen; a value of zero or below means the open did not succeed.
    ''' </summary>
    Private m_hicc As Integer
    Private m_MLength As Integer
    Private m_Flags As Integer
    Private m_CkID As Integer

    Private ptr_bmih_in As IntPtr
    ''' <summary>
    ''' Output buffer for compressed data. m_pinned only records whether it has been allocated; it
    ''' does not refer to GC pinning.
    ''' </summary>
    Private ptrMBuffer As IntPtr
    Private ptrMFormat As IntPtr
    Private m_pinned As Boolean = False
    Private ic_value As Integer
    Private m_bpp As Short
    Private m_Quality As Integer = 75
    Private m_FrameIndex As Integer
    ''' <summary>
    ''' Set once ICM_COMPRESS_BEGIN has been sent, so later frames skip it.
    ''' </summary>
    Private m_Initialized As Boolean
    ''' <summary>
    ''' Output format block as a 32-bit address. It is zero until the constructor succeeds and zero
    ''' again after Close.
    ''' </summary>
    Public ReadOnly Property MFormat() As Integer
        Get
            Return ptrMFormat.ToInt32
        End Get
    End Property
    Public ReadOnly Property MLength() As Integer
        Get
            Return m_MLength
        End Get
    End Property
    Sub New(ByVal width As Integer, ByVal height As Integer, ByVal StreamTypeFcc As Integer, ByVal CodecFcc As Integer, ByVal ImageFormatFcc As Integer, Optional ByVal bpp As Short = 16, Optional ByVal quality As Integer = 75)
        ' The CodecFcc argument is overwritten, so the codec opened is AVIShare.MJPG whatever the
        ' caller passes.
        CodecFcc = AVIShare.MJPG
        '筹建一个BITMAPINFOHEADER结构体，做为压抒输入数据
        m_bmih_in.biSize = 40
        m_bmih_in.biWidth = width
        m_bmih_in.biHeight = height
        m_bmih_in.biPlanes = 1
        m_bmih_in.biBitCount = bpp
        m_bmih_in.biCompression = ImageFormatFcc
        ' Uncompressed frame size, e.g. 640 x 480 at 16 bpp gives 640*480*16/8 = 614400 bytes. The
        ' same size is used for the output buffer and as the frame size passed to ICCompress.
        m_bmih_in.biSizeImage = m_bmih_in.biWidth * m_bmih_in.biHeight * bpp / 8
        m_bpp = bpp
        ' E.g. quality 30 becomes 50, 120 becomes 100, and 75 is kept.
        m_Quality = Math.Min(MAXMJPEGQUALITY, Math.Max(MINMJPEGQUALITY, quality))
        m_fccHandler = CodecFcc
        '打开指定的视频压抒解抒码器
        m_hicc = ICOpen(StreamTypeFcc, CodecFcc, ICMODE_FASTCOMPRESS)
        ' If the codec does not open, nothing is allocated and the handle and pointers stay zero.
        If m_hicc > 0 Then
            'Initialized the compression codec
            '分配BUFFER给ptr_bmih_in,:在调用ICCompress 之前必须初始化
            ptr_bmih_in = Marshal.AllocCoTaskMem(Marshal.SizeOf(m_bmih_in))
            Marshal.StructureToPtr(m_bmih_in, ptr_bmih_in, True)
            '获取指定格式数据的长度
            m_MLength = ICSendMessage(m_hicc, ICM_COMPRESS_GET_FORMAT, ptr_bmih_in.ToInt32, 0)
            If m_MLength < 0 Then
                Throw New Exception("Invalid Compression Format")
            End If
            ptrMFormat = Marshal.AllocCoTaskMem(m_MLength)
            ' 得到一个指定输入格式的压抒输出格式数据.
            ic_value = ICSendMessage(m_hicc, ICM_COMPRESS_GET_FORMAT, ptr_bmih_in.ToInt32, ptrMFormat.ToInt32)
        End If
    End Sub
    ''' <summary>
    ''' Compresses one frame from an unmanaged address and returns a managed copy of the compressed
    ''' bytes. quality is clamped and kept for later frames. FrameNumber is incremented before use,
    ''' so a caller starting from 0 sends frame 1. sz goes in as the frame size passed to the codec
    ''' and comes back as the compressed length.
    ''' </summary>
    Function Compress(ByVal CompAddr As Int32, ByRef FrameNumber As Integer, ByVal quality As Integer, ByRef sz As Int32) As Byte()
        Try
            '准备压抒输出缓冲区
            If Not m_pinned Then
                ' Allocated once, at the uncompressed frame size, and reused by every later frame
                ' until Close.
                ptrMBuffer = Marshal.AllocCoTaskMem(m_bmih_in.biHeight * m_bmih_in.biWidth * m_bpp / 8)
                m_pinned = True
            End If
            If Not m_Initialized Then
                ' Compression has to be begun before the first ICCompress; m_Initialized keeps
                ' later frames from repeating this step.
                ic_value = ICSendMessage(m_hicc, ICM_COMPRESS_BEGIN, ptr_bmih_in.ToInt32, 0)
                If ic_value <> ICERR_OK Then
                    Throw New Exception("ICDecompressBegin failed")
                End If
                m_Initialized = True
            End If

            '压抒
            m_Quality = Math.Min(MAXMJPEGQUALITY, Math.Max(MINMJPEGQUALITY, quality))
            FrameNumber += 1
            ' The keyframe flag is set on every frame and no previous-frame arguments are given,
            ' so each frame is encoded on its own.
            ic_value = ICCompress(m_hicc, ICCOMPRESS_KEYFRAME, ptrMFormat.ToInt32, ptrMBuffer.ToInt32, ptr_bmih_in.ToInt32, CompAddr, m_CkID, m_Flags, FrameNumber, sz, m_Quality, 0, 0)
            ' The codec reports the compressed length in biSizeImage of the output header, so the
            ' header is read back after each frame.
            m_bmih_out = Marshal.PtrToStructure(ptrMFormat, GetType(BITMAPINFOHEADER_MJPEG))
            sz = m_bmih_out.biSizeImage

            ' Results of 100 bytes or fewer throw. E.g. sz = 100 throws, while sz = 101 returns a
            ' 101-byte array.
            If sz > MAXMJPEGQUALITY Then
                Dim retb(0 To sz - 1) As Byte
                Marshal.Copy(ptrMBuffer, retb, 0, sz)
                Return retb
            Else
                Throw New Exception("Compress failed.")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Interface entry point. buffer may be a Byte array or an Int32 address of raw pixels. This
    ''' version counts frames in m_FrameIndex and keeps the quality set earlier. It returns the
    ''' address of the internal output buffer rather than a copy, so the data is valid only until
    ''' the next compression or Close. It returns False only when buffer is Nothing; other failures
    ''' throw.
    ''' </summary>
    Function Compress(ByVal buffer As Object, ByRef RetStreamBufferAddr As Int32, ByRef RetStreamLength As Int32, ByRef IsKeyFrame As Boolean, ByVal UpdateEnable As Boolean, ByVal ForceKeyFrame As Boolean, ByVal NewKeyFrameInterval As Integer) As Boolean Implements CompressorInterface.Compress
        If buffer Is Nothing Then Return False
        Try
            '准备压抒输出缓冲区
            If Not m_pinned Then
                ptrMBuffer = Marshal.AllocCoTaskMem(m_bmih_in.biHeight * m_bmih_in.biWidth * m_bpp / 8)
                m_pinned = True
            End If
            If Not m_Initialized Then
                ic_value = ICSendMessage(m_hicc, ICM_COMPRESS_BEGIN, ptr_bmih_in.ToInt32, 0)
                If ic_value <> ICERR_OK Then
                    Throw New Exception("ICDecompressBegin failed")
                End If
                m_Initialized = True
            End If

            '压抒
            m_Quality = Math.Min(MAXMJPEGQUALITY, Math.Max(MINMJPEGQUALITY, m_Quality))
            m_FrameIndex += 1
            ' Arrays go through the Byte() declaration. Anything else is converted with CType to
            ' an Int32 address, which throws if the conversion is not possible.
            If IsArray(buffer) Then
                ic_value = ICCompress(m_hicc, ICCOMPRESS_KEYFRAME, ptrMFormat.ToInt32, ptrMBuffer.ToInt32, ptr_bmih_in.ToInt32, CType(buffer, Byte()), m_CkID, m_Flags, m_FrameIndex, m_bmih_in.biSizeImage, m_Quality, 0, 0)
            Else
                ic_value = ICCompress(m_hicc, ICCOMPRESS_KEYFRAME, ptrMFormat.ToInt32, ptrMBuffer.ToInt32, ptr_bmih_in.ToInt32, CType(buffer, Int32), m_CkID, m_Flags, m_FrameIndex, m_bmih_in.biSizeImage, m_Quality, 0, 0)
            End If
            m_bmih_out = Marshal.PtrToStructure(ptrMFormat, GetType(BITMAPINFOHEADER_MJPEG))

            '输出到内存
            RetStreamLength = m_bmih_out.biSizeImage
            ' Always reported as a keyframe, because every frame is compressed with
            ' ICCOMPRESS_KEYFRAME.
            IsKeyFrame = True
            If RetStreamLength > MAXMJPEGQUALITY Then
                RetStreamBufferAddr = ptrMBuffer.ToInt32
            Else
                Throw New Exception("Compress failed.")
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Compresses a frame held in a managed Byte array and returns a copy of the result. Buffer
    ''' allocation, the begin step, the size check and the FrameNumber handling work as in Compress,
    ''' using the stored m_Quality.
    ''' </summary>
    Function CompressB(ByVal CompAddr() As Byte, ByRef FrameNumber As Integer, ByVal quality As Integer, ByRef sz As Int32) As Byte()
        Try
            '准备压抒输出缓冲区
            If Not m_pinned Then
                ptrMBuffer = Marshal.AllocCoTaskMem(m_bmih_in.biHeight * m_bmih_in.biWidth * m_bpp / 8)
                m_pinned = True
            End If
            If Not m_Initialized Then
                ic_value = ICSendMessage(m_hicc, ICM_COMPRESS_BEGIN, ptr_bmih_in.ToInt32, 0)
                If ic_value <> ICERR_OK Then
                    Throw New Exception("ICDecompressBegin failed")
                End If
                m_Initialized = True
            End If
            '压抒
            m_Quality = Math.Min(MAXMJPEGQUALITY, Math.Max(MINMJPEGQUALITY, m_Quality))

            FrameNumber += 1
            ic_value = ICCompress(m_hicc, ICCOMPRESS_KEYFRAME, ptrMFormat.ToInt32, ptrMBuffer.ToInt32, ptr_bmih_in.ToInt32, CompAddr, m_CkID, m_Flags, FrameNumber, sz, m_Quality, 0, 0)
            m_bmih_out = Marshal.PtrToStructure(ptrMFormat, GetType(BITMAPINFOHEADER_MJPEG))

            '输出到内存
            sz = m_bmih_out.biSizeImage
            If sz > MAXMJPEGQUALITY Then
                Dim retb(0 To sz - 1) As Byte
                Marshal.Copy(ptrMBuffer, retb, 0, sz)
                Return (retb)
            Else
                Throw New Exception("Compress failed.")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Closes the codec and frees the unmanaged blocks, zeroing their pointers. The output buffer
    ''' is freed only if a Compress call allocated it. Any exception is swallowed, so Close does not
    ''' throw.
    ''' </summary>
    Public Sub Close() Implements CompressorInterface.Close
        Try
            ICClose(m_hicc)
            m_hicc = 0
            Marshal.FreeCoTaskMem(ptr_bmih_in)
            ptr_bmih_in = IntPtr.Zero
            Marshal.FreeCoTaskMem(ptrMFormat)
            ptrMFormat = IntPtr.Zero
            If m_pinned Then
                Marshal.FreeCoTaskMem(ptrMBuffer)
                m_pinned = False
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
