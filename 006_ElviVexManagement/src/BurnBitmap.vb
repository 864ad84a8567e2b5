' Overlays a camera-label box and a timestamp box onto the bottom edge of a raw packed 4:2:2 video
' frame (UYVY or YUY2) reached through a pointer. The constructor renders the label twice into
' 24-bit bitmaps, once on an orange-red background for motion and once on black, and creates an
' empty timestamp bitmap. Each BurnNew call picks a label bitmap by the motion flag, redraws the
' timestamp bitmap, and passes each one to UYVYBurn. UYVYBurn reads pixels through a MyFastBitmap
' wrapper, converts them to Y, U and V, and writes them into the frame at offsets derived from the
' width and bytes per pixel fixed at construction. BurnBitmapNew repeats the same logic without
' the overload that takes a capture time.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Public Class BurnBitmap
    ''' <summary>
    ''' Byte offset in the frame of the overlay's top-left pixel; UYVYBurn recomputes it on every
    ''' call, so it carries nothing between calls.
    ''' </summary>
    Private m_BeginIndex As Integer
    ''' <summary>
    ''' Row stride in bytes, taken as width times bytes per pixel, so frames are assumed to have no
    ''' row padding.
    ''' </summary>
    Private m_ScanLineBytes As Short
    Private m_BPP As Short

    ''' <summary>
    ''' Each Bitmap is paired with a MyFastBitmap built over it; UYVYBurn reads pixels only through
    ''' the wrapper.
    ''' </summary>
    Private m_MotionBackground As Bitmap
    Private m_FBMotion As MyFastBitmap
    Private m_NoMotionBackground As Bitmap
    Private m_FBNoMotion As MyFastBitmap
    Private m_TimeBackground As Bitmap
    Private m_FBTime As MyFastBitmap


    Private m_Font As Font

    Private m_RedBrush As SolidBrush
    Private m_BlackBrush As SolidBrush
    Private m_WhiteBrush As SolidBrush

    ''' <summary>
    ''' UYVYBurn compares each label pixel with this colour's RGB so it can use fixed YUV values
    ''' instead of the formula.
    ''' </summary>
    Private m_MotionColor As Color = Color.OrangeRed


    Private m_FrameWidth As Integer
    Private m_FrameHeight As Integer

    ''' <summary>
    ''' Pixel sizes: one height shared by all boxes, a camera-label width and a timestamp width.
    ''' </summary>
    Private m_BurnHeight As Integer
    Private m_cBurnWidth As Integer
    Private m_tBurnWidth As Integer

    Private m_isYUY2 As Boolean
    Public Sub New(ByVal lFrameWidth As Short, ByVal lFrameHeight As Short, ByVal bpp As Short, ByVal burnString As String, ByVal isYUY2 As Boolean, ByVal forNetworkClient As Boolean)
        m_FrameWidth = lFrameWidth
        m_FrameHeight = lFrameHeight
        m_isYUY2 = isYUY2
        ' VB "/" gives a Double that is rounded into the Short, so 16 bpp yields 2; the byte
        ' offsets in UYVYBurn rely on 2 bytes per pixel.
        m_BPP = bpp / 8
        ' For example, 640 pixels at 2 bytes each gives 1280 bytes per row.
        m_ScanLineBytes = m_BPP * lFrameWidth
        m_cBurnWidth = 20
        m_BurnHeight = 12
        m_tBurnWidth = 128
        Dim txtSize As Integer = 8
        ' Strings longer than two characters widen the label by 9 pixels per character plus 2,
        ' e.g. five characters gives 47; shorter strings keep the default 20.
        If Len(burnString) > 2 Then m_cBurnWidth = 9 * Len(burnString) + 2
        ' Network clients with frames of 480 rows or more get doubled boxes and font, e.g. height
        ' 12 to 24 and timestamp width 128 to 256.
        If forNetworkClient And lFrameHeight >= 480 Then
            m_cBurnWidth *= 2
            m_tBurnWidth *= 2
            m_BurnHeight *= 2
            txtSize = 16
        End If
        m_MotionBackground = New Bitmap(m_cBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_NoMotionBackground = New Bitmap(m_cBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_TimeBackground = New Bitmap(m_tBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_FBMotion = New MyFastBitmap(m_MotionBackground)
        m_FBNoMotion = New MyFastBitmap(m_NoMotionBackground)
        m_FBTime = New MyFastBitmap(m_TimeBackground)
        ' Sized to the camera label, so this rectangle fits only the two label bitmaps, not the
        ' timestamp bitmap.
        Dim drawRect As Rectangle = New Rectangle(0, 0, m_cBurnWidth, m_BurnHeight)
        Dim g1 As Graphics = Graphics.FromImage(m_MotionBackground)
        Dim g As Graphics = Graphics.FromImage(m_NoMotionBackground)
        m_Font = New Font("Arial", txtSize, FontStyle.Bold)
        m_BlackBrush = New SolidBrush(Color.Black)
        m_RedBrush = New SolidBrush(m_MotionColor)
        m_WhiteBrush = New SolidBrush(Color.White)

        With g1
            ' Text starts at the top-left corner, and anything past the bitmap edge is clipped by
            ' GDI+.
            .FillRectangle(m_RedBrush, drawRect)
            .DrawString(burnString, m_Font, m_WhiteBrush, 0, 0)
        End With
        With g
            .FillRectangle(m_BlackBrush, drawRect)
            .DrawString(burnString, m_Font, m_WhiteBrush, 0, 0)
        End With
        ' Only the Graphics objects are released; the font and brushes stay alive because BurnNew
        ' redraws the timestamp with them.
        g1.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' The two flags act independently: the camera label goes at the bottom-left corner and the
    ''' timestamp at the bottom-right.
    ''' </summary>
    Public Sub BurnNew(ByVal image_ptr As IntPtr, ByVal bMotion As Boolean, ByVal bBurnCamera As Boolean, ByVal bBurnTime As Boolean)
        If bBurnCamera Then
            If Not m_FBMotion Is Nothing And Not m_FBNoMotion Is Nothing Then
                If bMotion Then
                    ' The +1 offsets UYVYBurn's (destY - 1); with height 480 and a 12-row box,
                    ' destY is 469, rows 468..479 are written, and the box ends on the last frame
                    ' row.
                    UYVYBurn(0, m_FrameHeight - m_MotionBackground.Height + 1, image_ptr, m_FBMotion)
                Else
                    UYVYBurn(0, m_FrameHeight - m_NoMotionBackground.Height + 1, image_ptr, m_FBNoMotion)
                End If
            End If
        End If
        If bBurnTime Then
            If Not m_FBTime Is Nothing And Not m_TimeBackground Is Nothing Then
                Dim g1 As Graphics = Graphics.FromImage(m_TimeBackground)
                ' Milliseconds follow a colon rather than a dot. Characters that do not fit the
                ' box width are cut off.
                Dim strDateTime As String = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss:fff")
                With g1
                    ' The black fill erases the previous call's text; without it, the new digits
                    ' would be drawn over the old ones.
                    .FillRectangle(m_BlackBrush, New Rectangle(0, 0, m_TimeBackground.Width, m_TimeBackground.Height))
                    .DrawString(strDateTime, m_Font, m_WhiteBrush, 0, 0)
                    ' x = frame width minus box width, e.g. 640 - 128 = 512, so the box ends at
                    ' column 639; an even x also starts on a chroma pair.
                    UYVYBurn(m_FrameWidth - m_TimeBackground.Width, m_FrameHeight - m_TimeBackground.Height + 1, image_ptr, m_FBTime)
                End With
                g1.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the other overload, but stamps the supplied capture time instead of reading the
    ''' clock.
    ''' </summary>
    Public Sub BurnNew(ByVal CurCaptureTime As DateTime, ByVal image_ptr As IntPtr, ByVal bMotion As Boolean, ByVal bBurnCamera As Boolean, ByVal bBurnTime As Boolean)
        If bBurnCamera Then
            If Not m_FBMotion Is Nothing And Not m_FBNoMotion Is Nothing Then
                If bMotion Then
                    UYVYBurn(0, m_FrameHeight - m_MotionBackground.Height + 1, image_ptr, m_FBMotion)
                Else
                    UYVYBurn(0, m_FrameHeight - m_NoMotionBackground.Height + 1, image_ptr, m_FBNoMotion)
                End If
            End If
        End If
        If bBurnTime Then
            If Not m_FBTime Is Nothing And Not m_TimeBackground Is Nothing Then
                Dim g1 As Graphics = Graphics.FromImage(m_TimeBackground)
                Dim strDateTime As String = CurCaptureTime.ToString("MM/dd/yyyy HH:mm:ss:fff")
                With g1
                    .FillRectangle(m_BlackBrush, New Rectangle(0, 0, m_TimeBackground.Width, m_TimeBackground.Height))
                    .DrawString(strDateTime, m_Font, m_WhiteBrush, 0, 0)
                    UYVYBurn(m_FrameWidth - m_TimeBackground.Width, m_FrameHeight - m_TimeBackground.Height + 1, image_ptr, m_FBTime)
                End With
                g1.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies every pixel of fb into the frame with its top-left at (destX, destY), where destY
    ''' counts rows from 1. Positions are not checked against the frame size, so callers must keep
    ''' the whole box inside the frame.
    ''' </summary>
    Private Sub UYVYBurn(ByVal destX As Short, ByVal destY As Short, ByVal image_ptr As IntPtr, ByRef fb As MyFastBitmap)
        If fb Is Nothing Then Exit Sub
        Dim sourceimage_ptr As System.IntPtr = image_ptr
        Dim unit_height As Integer
        Dim unit_width As Integer
        unit_height = fb.Height
        unit_width = fb.Width
        Dim index As Integer
        Dim YY, UU, VV As Byte
        Dim bU As Boolean
        Dim nrow, ncol As Integer
        Dim r, g, b As Byte
        Dim bStartU As Boolean
        ' In 4:2:2 two neighbouring pixels share one U and one V. An even destX starts the box on
        ' the first pixel of a pair, and an odd destX starts it on the second.
        If destX Mod 2 = 0 Then ' even
            bStartU = False
        Else
            bStartU = True
        End If
        ' For example, destY 469 with 1280-byte rows gives 468 * 1280 = 599040, plus destX * 2
        ' bytes for the column.
        m_BeginIndex = (destY - 1) * m_ScanLineBytes
        m_BeginIndex += destX * m_BPP
        Try
            ' The lock comes before any GetPixelColor call, and the Finally block releases it even
            ' if a write throws.
            fb.LockBitmap()
            For nrow = 0 To unit_height - 1
                ' Every row begins at the same destX, so the chroma phase is reset at the start of
                ' each row instead of carrying over.
                bU = bStartU
                For ncol = 0 To unit_width - 1
                    fb.GetPixelColor(ncol, nrow, r, g, b)
                    ' The fixed values match the formula below. For OrangeRed (255, 69, 0): Y =
                    ' 65.5 + 34.8 + 16 ≈ 116, U ≈ 70.2 → 70, V ≈ 214.5 → 215.
                    If (r = m_MotionColor.R) And (g = m_MotionColor.G) And (b = m_MotionColor.B) Then
                        UU = 70
                        VV = 215
                        YY = 116
                    ElseIf r = 255 And b = 255 And g = 255 Then
                        UU = 128
                        VV = 128
                        YY = 235
                    ElseIf r = 0 And b = 0 And g = 0 Then
                        UU = 128
                        VV = 128
                        YY = 16
                    Else
                        ' These are the BT.601 studio-range coefficients. Any byte RGB maps to Y
                        ' 16..235 and U, V 16..240, so the rounding Byte assignment stays in
                        ' range. Anti-aliased text edges take this path.
                        YY = (r * 0.257 + g * 0.504 + b * 0.098) + 16
                        UU = (r * -0.148 - g * 0.291 + b * 0.439) + 128
                        VV = (r * 0.439 - g * 0.368 - b * 0.071) + 128
                    End If
                    ' The row offset uses the frame stride, not the bitmap width; for example, row
                    ' 2, column 3 adds 2 * 1280 + 3 * 2 = 2566.
                    index = m_BeginIndex + nrow * m_ScanLineBytes
                    index += ncol * m_BPP
                    ' UYVY stores a pair as U Y0 V Y1. The first pixel writes U, its own Y, and V
                    ' into the pair's third byte, so both chroma values come from that pixel. The
                    ' second pixel writes only its Y.
                    If Not m_isYUY2 Then
                        If Not bU Then
                            Marshal.WriteByte(sourceimage_ptr, index, UU)
                            Marshal.WriteByte(sourceimage_ptr, index + 1, YY)
                            Marshal.WriteByte(sourceimage_ptr, index + 2, VV)
                        Else
                            Marshal.WriteByte(sourceimage_ptr, index + 1, YY)
                        End If
                    Else
                        ' YUY2 stores a pair as Y0 U Y1 V. Each pixel writes its own Y; the first
                        ' pixel supplies U and the second supplies V, each in its own second byte.
                        Marshal.WriteByte(sourceimage_ptr, index, YY)
                        If Not bU Then
                            Marshal.WriteByte(sourceimage_ptr, index + 1, UU)
                        Else
                            Marshal.WriteByte(sourceimage_ptr, index + 1, VV)
                        End If
                    End If
                    ' The phase flips every column so the U/V roles alternate across pairs.
                    bU = Not bU
                Next
            Next
        Catch ex As Exception
        Finally
            ' The empty Catch discards any error from the loop, which leaves the overlay partly
            ' written; the unlock here still runs.
            fb.UnlockBitmap()
        End Try
    End Sub



End Class
''' <summary>
''' Same fields, constructor and burn logic as BurnBitmap, but with only the clock-based BurnNew.
''' </summary>
Public Class BurnBitmapNew
    Private m_BeginIndex As Integer
    Private m_ScanLineBytes As Short
    Private m_BPP As Short

    Private m_MotionBackground As Bitmap
    Private m_FBMotion As MyFastBitmap
    Private m_NoMotionBackground As Bitmap
    Private m_FBNoMotion As MyFastBitmap
    Private m_TimeBackground As Bitmap
    Private m_FBTime As MyFastBitmap


    Private m_Font As Font

    Private m_RedBrush As SolidBrush
    Private m_BlackBrush As SolidBrush
    Private m_WhiteBrush As SolidBrush

    Private m_MotionColor As Color = Color.OrangeRed


    Private m_FrameWidth As Integer
    Private m_FrameHeight As Integer

    Private m_BurnHeight As Integer
    Private m_cBurnWidth As Integer
    Private m_tBurnWidth As Integer

    Private m_isYUY2 As Boolean
    Public Sub New(ByVal lFrameWidth As Short, ByVal lFrameHeight As Short, ByVal bpp As Short, ByVal burnString As String, ByVal isYUY2 As Boolean, ByVal forNetworkClient As Boolean)
        m_FrameWidth = lFrameWidth
        m_FrameHeight = lFrameHeight
        m_isYUY2 = isYUY2
        m_BPP = bpp / 8
        m_ScanLineBytes = m_BPP * lFrameWidth
        m_cBurnWidth = 20
        m_BurnHeight = 12
        m_tBurnWidth = 128
        Dim txtSize As Integer = 8
        If Len(burnString) > 2 Then m_cBurnWidth = 9 * Len(burnString) + 2
        ' Doubles the boxes and font for network clients whose frames have 480 or more rows, as in
        ' BurnBitmap.
        If forNetworkClient And lFrameHeight >= 480 Then
            m_cBurnWidth *= 2
            m_tBurnWidth *= 2
            m_BurnHeight *= 2
            txtSize = 16
        End If
        m_MotionBackground = New Bitmap(m_cBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_NoMotionBackground = New Bitmap(m_cBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_TimeBackground = New Bitmap(m_tBurnWidth, m_BurnHeight, Imaging.PixelFormat.Format24bppRgb)
        m_FBMotion = New MyFastBitmap(m_MotionBackground)
        m_FBNoMotion = New MyFastBitmap(m_NoMotionBackground)
        m_FBTime = New MyFastBitmap(m_TimeBackground)
        Dim drawRect As Rectangle = New Rectangle(0, 0, m_cBurnWidth, m_BurnHeight)
        Dim g1 As Graphics = Graphics.FromImage(m_MotionBackground)
        Dim g As Graphics = Graphics.FromImage(m_NoMotionBackground)
        m_Font = New Font("Arial", txtSize, FontStyle.Bold)
        m_BlackBrush = New SolidBrush(Color.Black)
        m_RedBrush = New SolidBrush(m_MotionColor)
        m_WhiteBrush = New SolidBrush(Color.White)

        With g1
            .FillRectangle(m_RedBrush, drawRect)
            .DrawString(burnString, m_Font, m_WhiteBrush, 0, 0)
        End With
        With g
            .FillRectangle(m_BlackBrush, drawRect)
            .DrawString(burnString, m_Font, m_WhiteBrush, 0, 0)
        End With
        g1.Dispose()
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Always stamps the current clock time; there is no capture-time overload in this class.
    ''' </summary>
    Public Sub BurnNew(ByVal image_ptr As IntPtr, ByVal bMotion As Boolean, ByVal bBurnCamera As Boolean, ByVal bBurnTime As Boolean)
        If bBurnCamera Then
            If Not m_FBMotion Is Nothing And Not m_FBNoMotion Is Nothing Then
                If bMotion Then
                    ' destY plus one offsets UYVYBurn's (destY - 1), so the label's last row lands
                    ' on the frame's last row.
                    UYVYBurn(0, m_FrameHeight - m_MotionBackground.Height + 1, image_ptr, m_FBMotion)
                Else
                    UYVYBurn(0, m_FrameHeight - m_NoMotionBackground.Height + 1, image_ptr, m_FBNoMotion)
                End If
            End If
        End If
        If bBurnTime Then
            If Not m_FBTime Is Nothing And Not m_TimeBackground Is Nothing Then
                Dim g1 As Graphics = Graphics.FromImage(m_TimeBackground)
                Dim strDateTime As String = DateTime.Now.ToString("MM/dd/yyyy HH:mm:ss:fff")
                With g1
                    .FillRectangle(m_BlackBrush, New Rectangle(0, 0, m_TimeBackground.Width, m_TimeBackground.Height))
                    .DrawString(strDateTime, m_Font, m_WhiteBrush, 0, 0)
                    ' Places the timestamp flush with the frame's bottom-right corner, as in
                    ' BurnBitmap.
                    UYVYBurn(m_FrameWidth - m_TimeBackground.Width, m_FrameHeight - m_TimeBackground.Height + 1, image_ptr, m_FBTime)
                End With
                g1.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same conversion and byte layout as BurnBitmap.UYVYBurn; a change to the packing must be made
    ''' in both classes to keep their output identical.
    ''' </summary>
    Private Sub UYVYBurn(ByVal destX As Short, ByVal destY As Short, ByVal image_ptr As IntPtr, ByRef fb As MyFastBitmap)
        If fb Is Nothing Then Exit Sub
        Dim sourceimage_ptr As System.IntPtr = image_ptr
        Dim unit_height As Integer
        Dim unit_width As Integer
        unit_height = fb.Height
        unit_width = fb.Width
        Dim index As Integer
        Dim YY, UU, VV As Byte
        Dim bU As Boolean
        Dim nrow, ncol As Integer
        Dim r, g, b As Byte
        Dim bStartU As Boolean
        If destX Mod 2 = 0 Then ' even
            bStartU = False
        Else
            bStartU = True
        End If
        ' destY is 1-based here as well; the start offset is (destY - 1) rows plus destX pixels of
        ' m_BPP bytes each.
        m_BeginIndex = (destY - 1) * m_ScanLineBytes
        m_BeginIndex += destX * m_BPP
        Try
            fb.LockBitmap()
            For nrow = 0 To unit_height - 1
                bU = bStartU
                For ncol = 0 To unit_width - 1
                    fb.GetPixelColor(ncol, nrow, r, g, b)
                    If (r = m_MotionColor.R) And (g = m_MotionColor.G) And (b = m_MotionColor.B) Then
                        UU = 70
                        VV = 215
                        YY = 116
                    ElseIf r = 255 And b = 255 And g = 255 Then
                        UU = 128
                        VV = 128
                        YY = 235
                    ElseIf r = 0 And b = 0 And g = 0 Then
                        UU = 128
                        VV = 128
                        YY = 16
                    Else
                        YY = (r * 0.257 + g * 0.504 + b * 0.098) + 16
                        UU = (r * -0.148 - g * 0.291 + b * 0.439) + 128
                        VV = (r * 0.439 - g * 0.368 - b * 0.071) + 128
                    End If
                    index = m_BeginIndex + nrow * m_ScanLineBytes
                    index += ncol * m_BPP
                    ' The UYVY branch writes chroma only from the first pixel of each pair, while
                    ' the YUY2 branch takes U from the first pixel and V from the second.
                    If Not m_isYUY2 Then
                        If Not bU Then
                            Marshal.WriteByte(sourceimage_ptr, index, UU)
                            Marshal.WriteByte(sourceimage_ptr, index + 1, YY)
                            Marshal.WriteByte(sourceimage_ptr, index + 2, VV)
                        Else
                            Marshal.WriteByte(sourceimage_ptr, index + 1, YY)
                        End If
                    Else
                        Marshal.WriteByte(sourceimage_ptr, index, YY)
                        If Not bU Then
                            Marshal.WriteByte(sourceimage_ptr, index + 1, UU)
                        Else
                            Marshal.WriteByte(sourceimage_ptr, index + 1, VV)
                        End If
                    End If
                    bU = Not bU
                Next
            Next
        Catch ex As Exception
        Finally
            ' Runs even after the empty Catch swallows an error, so the bitmap is unlocked on
            ' every path.
            fb.UnlockBitmap()
        End Try
    End Sub



End Class
