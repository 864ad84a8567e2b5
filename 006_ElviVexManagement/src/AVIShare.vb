Imports System.Runtime.InteropServices
Namespace Global.ElviVex.Utility
    ''' <summary>
    ''' Structures, codes and avifil32 calls shared by the AVI writers and decoders. Declarations
    ''' only: avifil32 is a Windows library, so the calls fail where it is absent.
    ''' </summary>
    Public Class AVIShare
        Public Const MJPG As Integer = &H47504A4D
        Public Const VIDC As Integer = &H43444956

        ''' <summary>
        ''' Laid out in declared order, the default for VB structures: three Integers, two Shorts
        ''' and six Integers make 40 bytes. That 40 is the cbFormat a caller passes with it to
        ''' AVIStreamSetFormat, and the Windows bitmap format also stores that size in biSize.
        ''' </summary>
        Public Structure BITMAPINFOHEADER
            Public biSize As Integer
            Public biWidth As Integer
            Public biHeight As Integer
            Public biPlanes As Short
            Public biBitCount As Short
            Public biCompression As Integer
            Public biSizeImage As Integer
            Public biXPelsPerMeter As Integer
            Public biYPelsPerMeter As Integer
            Public biClrUsed As Integer
            Public biClrImportant As Integer
        End Structure

        ''' <summary>
        ''' Pack 2 keeps the structure at 18 bytes (2+2+4+4+2+2+2). Default packing would pad it to
        ''' 20 after cbSize, and the Windows WAVEFORMATEX is 18 bytes.
        ''' </summary>
        <StructLayout(LayoutKind.Sequential, Pack:=2)> _
        Public Structure WAVEFORMATEX
            Public wFormatTag As Short
            Public nChannels As Short
            Public nSamplesPerSec As Integer
            Public nAvgBytesPerSec As Integer
            Public nBlockAlign As Short
            Public wBitsPerSample As Short
            Public cbSize As Short
        End Structure

        Public Structure RECT
            Public left As Integer
            Public top As Integer
            Public right As Integer
            Public bottom As Integer
        End Structure

        Public Structure AVI_STREAM_INFO
            Public fccType As Integer
            Public fccHandler As Integer
            Public dwFlags As Integer
            Public dwCaps As Integer
            Public wPriority As Short
            Public wLanguage As Short
            Public dwScale As Integer
            Public dwRate As Integer
            Public dwStart As Integer
            Public dwLength As Integer
            Public dwInitialFrames As Integer
            Public dwSuggestedBufferSize As Integer
            Public dwQuality As Integer
            Public dwSampleSize As Integer
            Public rcFrame As RECT
            Public dwEditCount As Integer
            Public dwFormatChangeCount As Integer
            ''' <summary>
            ''' Marshalled as a fixed 64-byte block inline in the structure. szName is Nothing in a
            ''' new structure, so Initialize allocates it; ReDim 63 gives indices 0 to 63, which is
            ''' 64 bytes.
            ''' </summary>
            <MarshalAs(UnmanagedType.ByValArray, SizeConst:=64)> Public szName() As Byte

            Public Sub Initialize()
                ReDim szName(63)
            End Sub
        End Structure

        ''' <summary>
        ''' A Declare without Ansi or Unicode defaults to Ansi, so szFile goes out as an ANSI
        ''' string. The library needs AVIFileInit before any other AVIFile call, and AVIFileExit
        ''' only after every stream and file is released.
        ''' </summary>
        Public Declare Sub AVIFileInit Lib "avifil32.dll" ()
        Public Declare Sub AVIFileExit Lib "avifil32.dll" ()
        Public Declare Function AVIFileOpen Lib "avifil32.dll" (ByRef ppfile As Integer, ByVal szFile As String, ByVal uMode As Integer, ByVal pclsidHandler As Integer) As Integer
        Public Declare Function AVIFileCreateStream Lib "avifil32.dll" (ByVal pfile As Integer, ByRef ppavi As Integer, ByRef psi As AVI_STREAM_INFO) As Integer
        ''' <summary>
        ''' The two overloads differ only in how the format is passed: a BITMAPINFOHEADER by
        ''' reference, or an address held in an Integer.
        ''' </summary>
        Public Declare Function AVIStreamSetFormat Lib "avifil32.dll" (ByVal pavi As Integer, ByVal lPos As Integer, ByRef lpFormat As BITMAPINFOHEADER, ByVal cbFormat As Integer) As Integer
        Public Declare Function AVIStreamSetFormat Lib "avifil32.dll" (ByVal pavi As Integer, ByVal lPos As Integer, ByVal lpFormat As Integer, ByVal cbFormat As Integer) As Integer
        ''' <summary>
        ''' The frame data likewise comes as a managed Byte array or as an Integer address. The
        ''' counts of samples and bytes written come back through the ByRef parameters.
        ''' </summary>
        Public Declare Function AVIStreamWrite Lib "avifil32.dll" (ByVal pavi As Integer, ByVal lStart As Integer, ByVal lSamples As Integer, ByVal lpBuffer As Byte(), ByVal cbBuffer As Integer, ByVal dwFlags As Integer, ByRef plSampWritten As Integer, ByRef plBytesWritten As Integer) As Integer
        Public Declare Function AVIStreamWrite Lib "avifil32.dll" (ByVal pavi As Integer, ByVal lStart As Integer, ByVal lSamples As Integer, ByVal lpBuffer As Integer, ByVal cbBuffer As Integer, ByVal dwFlags As Integer, ByRef plSampWritten As Integer, ByRef plBytesWritten As Integer) As Integer
        Public Declare Function AVIStreamLength Lib "avifil32.dll" (ByVal pavi As Integer) As Integer
        ''' <summary>
        ''' These return an HRESULT, zero on success; each stream is released before its file.
        ''' </summary>
        Public Declare Function AVIStreamRelease Lib "avifil32.dll" (ByVal pavi As Integer) As Integer
        Public Declare Function AVIFileRelease Lib "avifil32.dll" (ByVal pfile As Integer) As Integer
    End Class
End Namespace
