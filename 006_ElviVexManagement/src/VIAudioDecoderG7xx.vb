' Wraps a native G7xx codec library and decodes audio in two ways: from a managed byte array into
' a newly sized managed array, or between raw integer addresses. The native codec handle is
' created on the first decode call and reused by later calls. The reset flag is passed through to
' the native decoder on each call. Any non-zero native return code becomes an exception. Close
' releases the handle and clears the init flag, so the next decode creates a new handle.
Imports ElviVex.Utility
Public Class VIAudioDecoderG7xx
    Inherits VIAudioDecoder

    ''' <summary>
    ''' Native codec handle. Zero means no codec exists, and Close checks this to decide whether
    ''' anything needs releasing.
    ''' </summary>
    Private m_hCodec As UInt32 = UInteger.Parse(0)
    Private m_isCodecInit As Boolean = False

    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
    Private Shared Function InitCodec() As UInt32
    End Function

    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
   Private Shared Function EncodeSamples(ByVal handle As UInt32, ByVal SrcData As Int32, ByVal SrcDataLen As Int32, ByVal bytesPerSample As Int32, ByRef DstData As Int32, ByRef DstDataLen As Int32, ByVal StandardID As Int32, ByVal ConversionID As Int32, ByVal Reset As Boolean) As Int32
    End Function

    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
       Private Shared Function EncodeSamples(ByVal handle As UInt32, ByVal SrcData As Byte(), ByVal SrcDataLen As Int32, ByVal bytesPerSample As Int32, ByRef DstData As Byte(), ByRef DstDataLen As Int32, ByVal StandardID As Int32, ByVal ConversionID As Int32, ByVal Reset As Boolean) As Int32
    End Function

    ''' <summary>
    ''' Both DecodeSamples overloads bind to the same native entry point. One passes the input as an
    ''' integer address and the other marshals a managed array, and both get the decoded data back
    ''' as an address written into DstData.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
    Private Shared Function DecodeSamples(ByVal handle As UInt32, ByVal SrcData As Int32, ByVal SrcDataLen As Int32, ByRef DstData As Int32, ByRef DstDataLen As Int32, ByVal StandardID As Int32, ByVal ConversionID As Int32, ByVal Reset As Boolean) As Int32
    End Function

    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
    Private Shared Function DecodeSamples(ByVal handle As UInt32, ByVal SrcData As Byte(), ByVal SrcDataLen As Int32, ByRef DstData As Int32, ByRef DstDataLen As Int32, ByVal StandardID As Int32, ByVal ConversionID As Int32, ByVal Reset As Boolean) As Int32
    End Function

    <System.Runtime.InteropServices.DllImport("VI_G7xx.dll")> _
    Private Shared Function ReleaseCodec(ByVal handle As UInt32) As UInt32
    End Function


    Public Sub New(ByVal StandardID As AudioCodecStandard, ByVal ConversionID As AudioCodingStyle)
        MyBase.New(StandardID, ConversionID)
    End Sub

    Private Sub Init()
        Try
            m_hCodec = InitCodec()
            ' A zero handle leaves m_isCodecInit False, so the next decode call tries InitCodec
            ' again.
            If (m_hCodec.Equals(UInteger.Parse(0))) Then
                Return
            Else
                m_isCodecInit = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Overloads Overrides Function DecodingSamples(ByVal InputBuffer() As Byte, ByVal InputBufLen As Integer, ByRef OutputBuffer() As Byte, ByRef OutputBufLen As Integer, Optional ByVal reset As Boolean = False) As Boolean

        If InputBuffer Is Nothing Then
            Return False
        End If

        Dim DstDataPointer As Integer

        Dim ret As Integer

        Try
            If Not m_isCodecInit Then
                Init()
            End If
            ' DstDataPointer receives the native address of the decoded bytes, not the bytes
            ' themselves, and the native call sets OutputBufLen to their count.
            ret = DecodeSamples(m_hCodec, InputBuffer, InputBufLen, DstDataPointer, OutputBufLen, m_StandardID, m_ConversionID, reset)
            ' A zero-length result counts as a failure too, so True is only returned with at least
            ' one decoded byte.
            If ret = 0 AndAlso OutputBufLen > 0 Then
                ReDim OutputBuffer(OutputBufLen - 1)
                ' Copies the native bytes into managed memory. For example, an OutputBufLen of 320
                ' gives a 320-element array indexed 0 to 319.
                Dim ptr1 As IntPtr = New IntPtr(DstDataPointer)
                System.Runtime.InteropServices.Marshal.Copy(ptr1, OutputBuffer, 0, OutputBufLen)
            Else
                Throw New Exception("G7xx decoding Err")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return True
    End Function

    Public Overloads Overrides Function DecodingSamples(ByVal InputBuffer As Integer, ByVal InputBufLen As Integer, ByRef OutputBuffer As Integer, ByRef OutputBufLen As Integer, Optional ByVal reset As Boolean = False) As Boolean
        ' Addresses or lengths at or below zero are rejected without touching the codec.
        If InputBuffer <= 0 Or InputBufLen <= 0 Then
            Return False
        End If

        Dim ret As Integer

        Try
            If Not m_isCodecInit Then
                Init()
            End If
            ' Unlike the array overload, the decoded address and length go back to the caller as
            ' they are, with no copy and no zero-length check.
            ret = DecodeSamples(m_hCodec, InputBuffer, InputBufLen, OutputBuffer, OutputBufLen, m_StandardID, m_ConversionID, reset)
            If ret = 0 Then

            Else
                Throw New Exception("G7xx decoding Err")
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return True

    End Function

    Public Overrides Sub Close()
        If Not m_hCodec.Equals(UInteger.Parse(0)) Then
            Try
                ' Errors from the native release are ignored. The Finally still clears the handle
                ' and the flag, so the next decode starts fresh.
                ReleaseCodec(m_hCodec)
            Catch ex As Exception

            Finally
                m_hCodec = UInteger.Parse(0)
                m_isCodecInit = False
            End Try
        End If

    End Sub

End Class
