Option Explicit On
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Runtime.InteropServices

#Region " Fast bitmap "


''' <summary>
''' Reads 24-bit pixels straight from bitmap memory. Width and Height return 0 when no bitmap is
''' set.
''' </summary>
Public Class MyFastBitmap

    Dim m_bitmap As Bitmap
    Dim m_stride As Integer
    Dim m_bitmapData As BitmapData
    Dim m_pBase As Long
    Dim m_locked As Boolean

    'for 24 bit bitmaps it's the adr of the first pixel
    Dim m_intptr As IntPtr

    Public ReadOnly Property Width() As Integer
        Get
            If Not (m_bitmap Is Nothing) Then
                Return m_bitmap.Width
            Else : Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property Height() As Integer
        Get
            If Not (m_bitmap Is Nothing) Then
                Return m_bitmap.Height
            Else : Return 0
            End If
        End Get
    End Property

    Public Sub New(ByVal bp As Bitmap)

        m_bitmap = bp
    End Sub


    Public Function GetPixelData(ByVal x As Integer, ByVal y As Integer) As PixelData
        ' Row-major address: base + y * m_stride + x * 3, where m_stride serves as the byte length
        ' of a row. For example, with a row length of 1200, pixel (10, 2) is at offset 2430.
        Dim pixelAdr As New IntPtr(m_pBase + y * m_stride + x * 3)
        Dim tmp As Object = Marshal.PtrToStructure(pixelAdr, GetType(PixelData))

        Dim ret As New PixelData()
        If tmp Is Nothing Then
            Return ret
        Else : Return CType(tmp, PixelData)
        End If

    End Function

    Public Sub GetPixelColor(ByVal x As Integer, ByVal y As Integer, ByRef r As Byte, ByRef g As Byte, ByRef b As Byte)

        Dim adr As Integer = y * m_stride + x * 3

        'BGR
        r = Marshal.ReadByte(m_intptr, adr + 2)
        g = Marshal.ReadByte(m_intptr, adr + 1)
        b = Marshal.ReadByte(m_intptr, adr)

    End Sub

    ''' <summary>
    ''' Locks the whole bitmap as 24-bit pixels; m_stride then holds the row length in bytes.
    ''' </summary>
    Public Sub LockBitmap()
        m_bitmapData = m_bitmap.LockBits(New Rectangle(0, 0, m_bitmap.Width, m_bitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
        m_stride = m_bitmapData.Stride
        m_intptr = m_bitmapData.Scan0
        m_pBase = m_intptr.ToInt64()
        m_locked = True
    End Sub

    ''' <summary>
    ''' Afterwards m_pBase is 0, so pixel reads need the bitmap locked again.
    ''' </summary>
    Public Sub UnlockBitmap()
        m_bitmap.UnlockBits(m_bitmapData)
        m_bitmapData = Nothing
        m_pBase = 0
        m_locked = False
    End Sub

End Class
#End Region
