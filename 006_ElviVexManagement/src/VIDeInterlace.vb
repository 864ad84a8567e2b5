' Wraps a native deinterlacer from VIDeInterlace.dll for frames of one fixed size and format. The
' constructor fills in defaults, computes the output frame size and allocates one unmanaged output
' buffer. The first DeintOneFrame call creates the native handle, and every call writes into that
' same buffer. The Integer overload hands back the buffer's address, while the byte-array overload
' copies the result out. close frees the buffer and releases the handle, and after that
' DeintOneFrame returns False.
Imports System.Runtime.InteropServices

Public Class VIDeInterlace
    ''' <summary>
    ''' Only VI_OK_DEINTERLACE is tested; any other return value makes DeintOneFrame return False.
    ''' </summary>
    Private Const VI_OK_DEINTERLACE As Integer = &H0
    Private Const VI_ERR_NULL_DEINTERLACE As Integer = &H1000
    Private Const VI_ERR_NULL_INPUT_DATA As Integer = &H1001
    Private Const VI_ERR_NULL_OUTPUT_IMAGE As Integer = &H1002
    Private Const VI_ERR_EXCEPTION As Integer = &H1003
    Private Const VI_ERR_VIDEOFORMAT_NOT_SUPPORTED As Integer = &H1004
    Private Const VI_ERR_DEINTERLACE_FAIL As Integer = &H1005

    Private m_Width As Integer
    Private m_Height As Integer
    Private m_ImgSize As Integer

    Private m_SrcBpp As Short
    Private m_DeintBpp As Short

    Private m_VideoSrcFcc As Integer
    Private m_VideoDeintFcc As Integer
    Private m_isDeintInit As Boolean
    ''' <summary>
    ''' Zero means there is no native handle, either because none has been created yet or because
    ''' close released it.
    ''' </summary>
    Private m_DeintHandle As UInt32
    Private m_DeintBuffer As IntPtr
    ''' <summary>
    ''' Passed unchanged to both the create call and the per-frame calls.
    ''' </summary>
    Private m_methodIdx As Integer = 2

    <DllImport("VIDeInterlace.dll")> _
    Private Shared Function VIDeinterlaceCreate(ByVal width As Integer, ByVal height As Integer, ByVal inhdr_biCompression As Integer, ByVal inhdr_biBitCount As Short, ByVal outhdr_biCompression As Integer, ByVal outhdr_biBitCount As Short, ByVal methodIdx As Integer) As UInt32
    End Function

    <DllImport("VIDeInterlace.dll")> _
    Private Shared Function VIDeinterlaceOneFrm(ByVal Handle As UInt32, ByVal in_image As Integer, ByVal out_image As Integer, ByVal methodIdx As Integer) As Integer
    End Function
    <DllImport("VIDeInterlace.dll")> _
    Private Shared Function VIDeinterlaceOneFrm(ByVal Handle As UInt32, ByVal in_image() As Byte, ByVal out_image As Integer, ByVal methodIdx As Integer) As Integer
    End Function


    <DllImport("VIDeInterlace.dll")> _
    Private Shared Function VIDeinterlaceRelease(ByVal Handle As UInt32) As Integer

    End Function


    Public Sub New(ByVal Width As Integer, ByVal Height As Integer, ByVal bppSrc As Short, ByVal VideoSrcFcc As Integer, Optional ByVal bppDeint As Short = 0, Optional ByVal VideoDeintFcc As Integer = 0)
        m_SrcBpp = bppSrc
        ' A source depth of 0 or less defaults to 24 bits per pixel, and an unset output depth or
        ' format copies the source's.
        If m_SrcBpp <= 0 Then
            m_SrcBpp = 24
        End If

        If bppDeint > 0 Then
            m_DeintBpp = bppDeint
        Else
            m_DeintBpp = m_SrcBpp
        End If

        m_Width = Width
        m_Height = Height
        ' The size uses the output depth: 720×576 at 24 bpp gives 720*576*24/8 = 1,244,160 bytes.
        m_ImgSize = CInt(m_Width * m_Height * m_DeintBpp / 8)

        m_VideoSrcFcc = VideoSrcFcc
        If VideoDeintFcc > 0 Then
            m_VideoDeintFcc = VideoDeintFcc
        Else
            m_VideoDeintFcc = m_VideoSrcFcc
        End If
        ' With a zero width, height or depth no buffer is allocated, and m_DeintBuffer stays
        ' IntPtr.Zero.
        If m_ImgSize > 0 Then
            m_DeintBuffer = Marshal.AllocCoTaskMem(CInt(m_ImgSize))
        End If
    End Sub
    Public Function DeintOneFrame(ByVal srcimg As Integer, ByRef deintimg As Integer) As Boolean
        Dim retval As Integer

        ' The native handle is created once, on first use. A zero handle from VIDeinterlaceCreate
        ' throws instead of setting m_isDeintInit.
        If Not m_isDeintInit Then
            m_DeintHandle = VIDeinterlaceCreate(m_Width, m_Height, m_VideoSrcFcc, m_SrcBpp, m_VideoDeintFcc, m_DeintBpp, m_methodIdx)
            If m_DeintHandle.Equals(UInt32.Parse(0)) Then
                Throw New Exception("Fail to initialize deinterlacer !")
            End If
            m_isDeintInit = True
        End If

        ' After close the handle is 0 while m_isDeintInit is still True, so this branch returns
        ' False without creating a new handle.
        If Not m_DeintHandle.Equals(UInt32.Parse(0)) Then
            Try
                retval = VIDeinterlaceOneFrm(m_DeintHandle, srcimg, m_DeintBuffer.ToInt32(), m_methodIdx)
                If retval <> VI_OK_DEINTERLACE Then
                    Return False
                End If
                ' deintimg receives the address of the shared buffer, which the next call
                ' overwrites and close frees.
                deintimg = m_DeintBuffer.ToInt32()
                Return True
            Catch ex As Exception
                ' Any exception from the native call is replaced by a new Exception with a fixed
                ' message.
                Throw New Exception("Deinterlacing fails !")
            End Try
        Else
            Return False
        End If
    End Function

    Public Function DeintOneFrame(ByVal srcimg() As Byte, ByRef deintimg() As Byte) As Boolean
        Dim retval As Integer

        If Not m_isDeintInit Then
            m_DeintHandle = VIDeinterlaceCreate(m_Width, m_Height, m_VideoSrcFcc, m_SrcBpp, m_VideoDeintFcc, m_DeintBpp, m_methodIdx)
            If m_DeintHandle.Equals(UInt32.Parse(0)) Then
                Throw New Exception("Fail to initialize deinterlacer !")
            End If
            m_isDeintInit = True
        End If

        If Not m_DeintHandle.Equals(UInt32.Parse(0)) Then
            Try
                retval = VIDeinterlaceOneFrm(m_DeintHandle, srcimg, m_DeintBuffer.ToInt32(), m_methodIdx)
                If retval <> VI_OK_DEINTERLACE Then
                    Return False
                End If
                ' A missing or short array is reallocated to m_ImgSize bytes. A longer one is
                ' kept, and only its first m_ImgSize bytes are written.
                If deintimg Is Nothing OrElse deintimg.Length < m_ImgSize Then
                    ReDim deintimg(m_ImgSize - 1)
                End If
                Marshal.Copy(m_DeintBuffer, deintimg, 0, m_ImgSize)
                Return True
            Catch ex As Exception
                Throw New Exception("Deinterlacing fails !")
            End Try
        Else
            Return False
        End If
    End Function

    Public Sub close()
        Try
            ' Each resource is released once and then zeroed, so calling close again does nothing,
            ' and errors here are swallowed.
            If Not m_DeintBuffer.Equals(IntPtr.Zero) Then
                Marshal.FreeCoTaskMem(m_DeintBuffer)
                m_DeintBuffer = IntPtr.Zero
            End If
            If Not m_DeintHandle.Equals(UInt32.Parse(0)) Then
                VIDeinterlaceRelease(m_DeintHandle)
                m_DeintHandle = UInt32.Parse(0)
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
