' Wraps native video decoders behind a base class that holds the frame geometry, bit depths,
' stream FourCC and unmanaged buffer pointers. A caller builds a subclass with the frame
' parameters, calls Init_Codec where the subclass needs it, calls a DecodingOneFrm overload for
' each compressed frame, and then calls Close to release native resources. The DivX subclass opens
' its handle through VIDivXVfw.dll under a shared lock. The MJPEG subclass opens a Video for
' Windows decompressor through msvfw32.dll on the first decode and reuses one output buffer across
' frames. The base decode overloads only report the expected frame size and return True.
Imports System.Runtime.InteropServices
Public Class VI_Decoder
    ''' <summary>
    ''' Native decoder handle; zero means no decoder is open, and the DivX Close tests for that
    ''' before closing.
    ''' </summary>
    Protected m_Codec As UInteger = UInteger.Parse(0)
    Protected m_FrameWidth As Integer
    Protected m_FrameHeight As Integer
    Protected m_FrameRate As Double
    Protected m_FrameIndex As Integer = 0
    Protected m_dwRate As Integer
    Protected m_dwScale As Integer
    Protected m_inbih As AVIShare.BITMAPINFOHEADER
    Protected m_outbih As AVIShare.BITMAPINFOHEADER
    Protected m_bppSrc As Short = 16
    Protected m_bppRec As Short = 24
    Protected m_FrameSize As Integer
    Protected m_BitstreamVideoFormatFourcc As Integer
    Protected m_lpdwFlags As Integer ' space reserved for the blocksize information

    ''' <summary>
    ''' Close frees m_lpbiInput, m_lpbiOutput and m_recImageBuffer with FreeCoTaskMem, so any memory
    ''' stored in them must come from AllocCoTaskMem.
    ''' </summary>
    Protected m_lpbiInput As IntPtr
    Protected m_lpbiOutput As IntPtr
    Protected m_StreamBuffer As IntPtr
    Protected m_recImageBuffer As IntPtr

    Protected m_IsCodecInit As Boolean
    Protected m_StreamingMode As VI.StreamingMode

    Public ReadOnly Property FrameWidth As Integer
        Get
            Return m_FrameWidth
        End Get
    End Property

    Public ReadOnly Property FrameHeight As Integer
        Get
            Return m_FrameHeight
        End Get
    End Property

    Public Sub New(ByVal Width As Integer, ByVal Height As Integer, ByVal bppSrc As Short, ByVal bppRec As Short, ByVal streamFourcc As Integer, ByVal dwRate As Integer, ByVal dwScale As Integer)

        Me.m_FrameWidth = Width
        Me.m_FrameHeight = Height
        Me.m_dwRate = dwRate
        Me.m_dwScale = dwScale
        Me.m_IsCodecInit = False

        Me.m_bppSrc = bppSrc
        Me.m_bppRec = bppRec
        Me.m_BitstreamVideoFormatFourcc = streamFourcc
        ' Bytes in one reconstructed frame, width*height*bppRec/8; for example 640x480 at 24 bpp
        ' gives 921600. The division is done in Double and converted back to Integer.
        Me.m_FrameSize = Me.m_FrameWidth * Me.m_FrameHeight * Me.m_bppRec / 8.0

    End Sub

    ''' <summary>
    ''' Does nothing in the base class; a subclass that needs a native handle overrides it.
    ''' </summary>
    Public Overridable Sub Init_Codec()
    End Sub

    ''' <summary>
    ''' The base overloads decode nothing. They set recImageBufferSize to m_FrameSize only when it
    ''' is positive, leave the other ByRef arguments as passed, and report success.
    ''' </summary>
    Public Overridable Function DecodingOneFrm(ByVal bitStreamBuffer As Integer, _
            ByVal bitStreamBufferLen As Integer, _
            ByRef recImageBuffer As IntPtr, _
            ByRef isKeyFrame As Boolean, ByRef recImageBufferSize As Integer, ByVal upsidedown As Boolean) As Boolean

        If Me.m_FrameSize > 0 Then
            recImageBufferSize = Me.m_FrameSize
        End If

        Return True

    End Function

    Public Overridable Function DecodingOneFrm(ByVal bitStreamBuffer As Byte(), _
            ByVal bitStreamBufferLen As Integer, _
            ByRef recImageBuffer As IntPtr, _
            ByRef isKeyFrame As Boolean, ByRef recImageBufferSize As Integer, ByVal upsidedown As Boolean) As Boolean

        If Me.m_FrameSize > 0 Then
            recImageBufferSize = Me.m_FrameSize
        End If

        Return True

    End Function

    Public Overridable Function DecodingOneFrm(ByVal bitStreamBuffer As Byte(), _
            ByVal bitStreamBufferLen As Integer, _
            ByRef recImageBuffer As Byte(), _
            ByRef isKeyFrame As Boolean, ByRef recImageBufferSize As Integer, ByVal upsidedown As Boolean) As Boolean

        If Me.m_FrameSize > 0 Then
            recImageBufferSize = Me.m_FrameSize
        End If

        Return True
    End Function


    ''' <summary>
    ''' Frees each non-zero pointer and discards any exception. The Finally block zeroes all three
    ''' pointers in every case, so a second Close frees nothing more.
    ''' </summary>
    Public Overridable Sub Close()

        Try

            If Not m_lpbiInput.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(m_lpbiInput)
            End If
            If Not m_lpbiOutput.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(m_lpbiOutput)
            End If
            If Not m_recImageBuffer.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(m_recImageBuffer)
            End If

        Catch ex As Exception
        Finally
            m_lpbiInput = IntPtr.Zero
            m_lpbiOutput = IntPtr.Zero
            m_recImageBuffer = IntPtr.Zero
        End Try

    End Sub

    ''' <summary>
    ''' Compares against the mode that the subclass constructor sets; the base constructor never
    ''' assigns it.
    ''' </summary>
    Public Function MatchStreamingMode(ByVal mode As VI.StreamingMode) As Boolean
        Return Me.m_StreamingMode = mode
    End Function
End Class

Public Class VIDivXDecoder
    Inherits VI_Decoder

    ''' <summary>
    ''' Shared across all instances, so DivXDecInit calls from different decoders never run at the
    ''' same time.
    ''' </summary>
    Private Shared m_locker As New Object()
    Public DIVXUFOURCC As Integer = &H58564944      ' "DIVX"
    Public divxlFOURCC As Integer = &H78766964 '"divx"


    Private Declare Function DivXDecInit Lib "VIDivXVfw.dll" (ByVal DecVideoFcc As Integer, ByVal DecBpp As Short) As UInteger
    ''' <summary>
    ''' Both declarations call the same native entry point and differ only in how the source reaches
    ''' it: as an integer address or as a marshalled managed byte array.
    ''' </summary>
    Private Declare Function DivXDecOneFrame Lib "VIDivXVfw.dll" (ByVal dwDriverId As UInteger, ByVal SrcData As Integer, ByVal SrcDataLen As Integer, ByRef DecData As Integer, ByRef DecDataLen As Integer, ByRef DecWidth As Integer, ByRef DecHeight As Integer, ByRef dwFlags As Integer) As Integer
    Private Declare Function DivXDecOneFrame Lib "VIDivXVfw.dll" (ByVal dwDriverId As UInteger, ByVal SrcData As Byte(), ByVal SrcDataLen As Integer, ByRef DecData As Integer, ByRef DecDataLen As Integer, ByRef DecWidth As Integer, ByRef DecHeight As Integer, ByRef dwFlags As Integer) As Integer
    Private Declare Function DivXCloseDecoder Lib "VIDivXVfw.dll" (ByVal dwDriverId As UInteger) As Integer
    Private Const ICERR_OK = 0

    Private m_EnResize As Boolean

    Public Sub New(ByVal Width As Integer, ByVal Height As Integer, ByVal bppSrc As Short, ByVal bppRec As Short, ByVal streamFourcc As Integer, ByVal dwRate As Integer, ByVal dwScale As Integer)
        MyBase.New(Width, Height, bppSrc, bppRec, streamFourcc, dwRate, dwScale)
        m_StreamingMode = ElviVex.Management.VI.StreamingMode.DIVX
        m_EnResize = False
    End Sub

    Public Overrides Sub Init_Codec()
        ' Returns early once initialized, so repeated calls do not open a second native handle.
        If Me.m_IsCodecInit Then Exit Sub
        Try
            ' The lock covers only the DivXDecInit call; Finally releases it on both success and
            ' failure.
            Threading.Monitor.Enter(m_locker)
            m_Codec = DivXDecInit(Me.m_BitstreamVideoFormatFourcc, Me.m_bppRec)
            ' A zero handle means init failed. The Catch below replaces this exception, and any
            ' other, with a new one carrying the same message, and m_IsCodecInit stays False.
            If m_Codec.Equals(UInteger.Parse(0)) Then
                Throw New Exception("Fail to initialize DivX decoder")
            End If
            Me.m_IsCodecInit = True
        Catch ex As Exception
            Throw New Exception("Fail to initialize DivX decoder")
        Finally
            Threading.Monitor.Exit(m_locker)
        End Try
    End Sub


    Public Overrides Sub Close()

        Try
            ' Frees the base pointers first. It closes the native handle only when it is non-zero,
            ' then resets the handle and the init flag so Init_Codec can open a new one. The close
            ' result and any exception are discarded.
            MyBase.Close()
            If Not m_Codec.Equals(UInteger.Parse(0)) Then
                Dim i As Integer = DivXCloseDecoder(Me.m_Codec)
                Me.m_Codec = UInteger.Parse(0)
                Me.m_IsCodecInit = False
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class

Public Class VIFastMJPEGDecoder
    Inherits VI_Decoder

    Private Declare Function ICOpen Lib "msvfw32.dll" (ByVal fccType As Integer, ByVal fccHandler As Integer, ByVal wMode As Integer) As Integer
    Private Declare Function ICClose Lib "msvfw32.dll" (ByVal hic As Integer) As Integer

    Private Declare Function ICSendMessage Lib "msvfw32.dll" (ByVal hic As Integer, ByVal wMsg As Integer, ByRef lpbiFormat As VI.BITMAPINFOHEADER, ByRef lpbi As VI.BITMAPINFOHEADER) As Integer
    Private Declare Function ICSendMessage Lib "msvfw32.dll" (ByVal hic As Integer, ByVal wMsg As Integer, ByRef lpbiFormat As Integer, ByRef lpbi As Integer) As Integer
    Private Declare Function ICDecompress Lib "msvfw32.dll" (ByVal hic As Integer, ByVal dwFlags As Integer, ByRef lpbiFormat As VI.BITMAPINFOHEADER, ByVal lpData As Byte(), ByRef lpbi As VI.BITMAPINFOHEADER, ByVal lpBits As IntPtr) As Integer
    ''' <summary>
    ''' Opens the driver for decompression; the two message numbers start and end a decompression
    ''' session through ICSendMessage.
    ''' </summary>
    Private Const ICMODE_DECOMPRESS = 2
    Private Const ICM_DECOMPRESS_END = &H4000 + 14
    Private Const ICM_DECOMPRESS_BEGIN = &H4000 + 12

    Private Shared Function ICDecompressBegin(ByVal hic As Integer, ByRef lpbiFormat As VI.BITMAPINFOHEADER, ByRef lpbi As VI.BITMAPINFOHEADER) As Integer
        Return ICSendMessage(hic, ICM_DECOMPRESS_BEGIN, lpbiFormat, lpbi)
    End Function

    Private Shared Function ICDecompressEnd(ByVal hic As Integer) As Integer
        ' Sends zero for both parameters through the Integer overload, because ending a session
        ' needs no formats.
        Return ICSendMessage(hic, ICM_DECOMPRESS_END, 0, 0)
    End Function
    ''' <summary>
    ''' The input header describes the MJPEG stream and the output header an uncompressed 24-bit
    ''' frame of the same size; DeComShared rewrites both when the size changes.
    ''' </summary>
    Private m_bmih_in As VI.BITMAPINFOHEADER
    Private m_bmih_out As VI.BITMAPINFOHEADER
    Private m_fccHandler As Integer
    Private m_hicd As Integer
    ''' <summary>
    ''' Open decompressor handle; it stays zero until the first decode opens it.
    ''' </summary>
    Private m_hicc As Integer
    ''' <summary>
    ''' Unmanaged output frame from AllocCoTaskMem. It is reused across frames, reallocated when the
    ''' size changes and freed in Close.
    ''' </summary>
    Private m_buffer As IntPtr
    Private m_aReturn As Byte()
    ''' <summary>
    ''' Set once ICDecompressBegin has succeeded on the current handle.
    ''' </summary>
    Private m_Initialized As Boolean

    Public Sub New(ByVal Width As Integer, ByVal Height As Integer, ByVal bppSrc As Short, ByVal bppRec As Short, ByVal streamFourcc As Integer, ByVal dwRate As Integer, ByVal dwScale As Integer)
        MyBase.New(Width, Height, bppSrc, bppRec, streamFourcc, dwRate, dwScale)

        With m_bmih_in
            .biSize = 40
            .biWidth = Width
            .biHeight = Height
            .biPlanes = 1
            .biBitCount = 24
            .biCompression = AVIShare.MJPG
            ' Placeholder of width*height*3 (320x240 gives 230400); each decode overwrites it with
            ' the compressed byte count.
            .biSizeImage = m_bmih_in.biWidth * m_bmih_in.biHeight * 3
        End With
        With Me.m_bmih_out
            .biSize = 40
            .biWidth = Width
            .biHeight = Height
            .biPlanes = 1
            .biBitCount = 24
            ' Zero selects uncompressed RGB output.
            .biCompression = 0
            .biSizeImage = m_bmih_out.biWidth * m_bmih_out.biHeight * 3
        End With
        m_Initialized = False
    End Sub

    ''' <summary>
    ''' Opens the handle if needed, fits the headers and output buffer to w by h, begins the session
    ''' once, and decompresses CompAddr into m_buffer. It returns True on success and throws on
    ''' every failure.
    ''' </summary>
    Private Function DeComShared(ByVal CompAddr As Byte(), ByVal w As Integer, ByVal h As Integer) As Boolean 'CompAddr是byte数组,w代表要输出的宽,h代表要输出的高
        Dim hr As Boolean = False
        Dim res As Integer
        If Me.m_hicc = 0 Then
            Me.m_hicc = ICOpen(AVIShare.VIDC, AVIShare.MJPG, ICMODE_DECOMPRESS)
            If m_hicc = 0 Then
                Throw New Exception("Cannot create decoder handle.")
            End If
        End If

        ' Uses the whole array length as the compressed size; callers' bitStreamBufferLen is not
        ' consulted here.
        Me.m_bmih_in.biSizeImage = CompAddr.Length
        ' When the size is unchanged and a buffer already exists, it skips header updates and
        ' reallocation.
        If m_bmih_in.biWidth = w AndAlso m_bmih_in.biHeight = h Then
            If Not m_buffer.Equals(IntPtr.Zero) Then
                GoTo Label_BitmapInfo
            End If
        End If
        m_bmih_in.biWidth = w
        m_bmih_in.biHeight = h

        m_bmih_out.biWidth = w
        m_bmih_out.biHeight = h
        m_bmih_out.biSizeImage = w * h * 3

        If Not m_buffer.Equals(IntPtr.Zero) Then
            Marshal.FreeCoTaskMem(m_buffer)
            m_buffer = IntPtr.Zero
        End If

        ' Allocates the frame size plus 1000 bytes of slack; for 640x480 that is 921600+1000.
        m_buffer = Marshal.AllocCoTaskMem(m_bmih_out.biSizeImage + 1000)

Label_BitmapInfo:
        Try
            ' Begin is sent only while m_Initialized is False. A later size change updates the
            ' headers and buffer but does not send Begin again.
            If Not m_Initialized Then
                res = ICDecompressBegin(Me.m_hicc, m_bmih_in, Me.m_bmih_out)
                If (res <> 0) Then
                    Throw New Exception("ICDecompressBegin failed")
                End If
                m_Initialized = True
            End If

            ' Decompresses straight into the unmanaged buffer; a non-zero return is treated as an
            ' error.
            res = ICDecompress(m_hicc, 0, m_bmih_in, CompAddr, m_bmih_out, m_buffer)
            If (res <> 0) Then
                Throw New Exception("Decoding failed.")
            End If

            hr = True
        Catch exc As Exception
            Throw exc
        End Try

        Return hr
    End Function

    ''' <summary>
    ''' Copies the decoded frame into m_aReturn, which is resized only when the frame size changes.
    ''' Callers therefore receive the same array every time, and the next decode overwrites it.
    ''' Every frame is reported as a key frame, and upsidedown is not used.
    ''' </summary>
    Public Overrides Function DecodingOneFrm(ByVal bitStreamBuffer() As Byte, ByVal bitStreamBufferLen As Integer, ByRef recImageBuffer As Byte(), ByRef isKeyFrame As Boolean, ByRef recImageBufferSize As Integer, ByVal upsidedown As Boolean) As Boolean
        Dim bRet As Boolean

        bRet = DeComShared(bitStreamBuffer, Me.m_FrameWidth, Me.m_FrameHeight)

        If bRet Then
            Dim a_size As Integer = m_bmih_out.biSizeImage
            If m_aReturn Is Nothing OrElse a_size <> m_aReturn.Length Then
                ReDim m_aReturn(a_size - 1)
            End If

            Marshal.Copy(m_buffer, m_aReturn, 0, a_size)

            recImageBuffer = m_aReturn
            isKeyFrame = True
            recImageBufferSize = a_size

            Return True

        End If

        Return False


    End Function

    ''' <summary>
    ''' Hands out the decoder's own unmanaged buffer rather than a copy. It stays valid until a size
    ''' change reallocates it or Close frees it.
    ''' </summary>
    Public Overrides Function DecodingOneFrm(ByVal bitStreamBuffer() As Byte, ByVal bitStreamBufferLen As Integer, ByRef recImageBuffer As IntPtr, ByRef isKeyFrame As Boolean, ByRef recImageBufferSize As Integer, ByVal upsidedown As Boolean) As Boolean
        Dim bRet As Boolean

        bRet = DeComShared(bitStreamBuffer, Me.m_FrameWidth, Me.m_FrameHeight)

        If bRet Then
            recImageBuffer = m_buffer
            isKeyFrame = True
            recImageBufferSize = m_bmih_out.biSizeImage
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Ends the session, frees the buffer, then closes the handle and clears m_Initialized, so the
    ''' next decode reopens the handle and sends Begin again. Any exception is discarded.
    ''' </summary>
    Public Overrides Sub Close()
        Try
            MyBase.Close()
            If m_hicc <> 0 Then
                ICDecompressEnd(Me.m_hicc)
            End If

            If Not Me.m_buffer.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(Me.m_buffer)
                Me.m_buffer = IntPtr.Zero
            End If

            If Me.m_hicc <> 0 Then
                ICClose(Me.m_hicc)
                Me.m_hicc = 0
                Me.m_Initialized = False
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
