Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports ElviVex.Management

' 006 image and frame helpers on real bitmaps and frame buffers (64-bit addresses).
Public Class ManagementImageTests

    ''' <summary>
    ''' The blank bitmap is encoded by GetImageArray, and it is disposed once the bytes are
    ''' returned; the JPEG tests read these bytes back.
    ''' </summary>
    Private Shared Function Jpeg(w As Integer, h As Integer) As Byte()
        Using b As New Bitmap(w, h)
            Return VI.GetImageArray(b)
        End Using
    End Function

    <Fact>
    Public Sub JpegHelpers()
        Dim j As Byte() = Jpeg(64, 48)
        Dim w, h As Integer
        ' The width and height must be read from the JPEG frame header in the byte array, giving
        ' 64 and 48.
        Assert.True(VI.ReadJPEGResolution(j, w, h))
        Assert.Equal({64, 48}, {w, h})
        Dim png As New MemoryStream()
        ' A PNG rather than a JPEG goes into ConvertJPEGImage, and its 8 by 6 size must survive
        ' the conversion.
        Call New Bitmap(8, 6).Save(png, ImageFormat.Png)
        VI.GetResolution(VI.ConvertJPEGImage(png.ToArray()), w, h)
        Assert.Equal({8, 6}, {w, h})
        ' A frame whose first 20 bytes (SOI and JFIF) give way to the standard header and tables.
        Dim f1 As String = Path.GetTempFileName(), f2 As String = Path.GetTempFileName()
        Try
            ' Both files are written from the same JPEG bytes, and the loop decodes each one to
            ' prove it is still a valid 64 by 48 image.
            VI.SaveTOJPG(j, f1)
            Assert.True(VI.SaveToStandardJPG(j, f2))
            For Each f As String In {f1, f2}
                Using b As New Bitmap(New MemoryStream(File.ReadAllBytes(f)))
                    Assert.Equal(New Size(64, 48), b.Size)
                End Using
            Next
        Finally
            ' This runs even when an assertion fails, so neither temporary file is left behind.
            File.Delete(f1) : File.Delete(f2)
        End Try
    End Sub

    <Fact>
    Public Sub JpegResolutionReadsDifferentialArithmeticFrames()
        ' SOF14 (FF CE) and SOF15 (FF CF) headers: height 48, width 64.
        For Each sof As Byte In {&HCE, &HCF}
            Dim w, h As Integer
            ' Both markers must be taken as frame headers, and the width and height must not be
            ' swapped, because the header stores height before width.
            Assert.True(VI.ReadJPEGResolution({&HFF, &HD8, &HFF, sof, 0, 11, 8, 0, 48, 0, 64, 1, 1, &H11, 0, 0, 0}, w, h))
            Assert.Equal({64, 48}, {w, h})
        Next
    End Sub

    <Fact>
    Public Sub FlipsAndCopiesOnRealBitmaps()
        ' 4x3 pixels, 24 bits: rows of 12 bytes without padding; row r is filled with r+1.
        Dim data As Byte() = Enumerable.Range(0, 36).Select(Function(i) CByte(i \ 12 + 1)).ToArray()
        ' Row r of flipped holds 3 - r, so it holds the same rows as data in reverse order: 3, 2,
        ' 1.
        Dim flipped As Byte() = Enumerable.Range(0, 36).Select(Function(i) CByte(3 - i \ 12)).ToArray()
        Dim bmp As Bitmap = VI.CopyDataToBitmap(4, 3, data)
        Dim arr As Byte() = Nothing
        ' GetFlipedBitmap reads the bitmap into arr with its rows reversed, so arr must equal
        ' flipped.
        Assert.True(VI.GetFlipedBitmap(bmp, arr))
        Assert.Equal(flipped, arr)
        Dim b2 As New Bitmap(4, 3, PixelFormat.Format24bppRgb)
        ' Filling b2 with the flipped array flips it again, so the top-left pixel gets row 0 of
        ' data, value 1.
        Assert.True(VI.FillFlipBitmap(b2, arr, 0))
        Assert.Equal(Color.FromArgb(1, 1, 1), b2.GetPixel(0, 0))
        ' FillBitmap copies without flipping, so the top-left pixel shows the first row of
        ' flipped, value 3.
        VI.FillBitmap(b2, flipped)
        Assert.Equal(Color.FromArgb(3, 3, 3), b2.GetPixel(0, 0))
        VI.FillBitmap(b2, data)
        Dim part As Bitmap = Nothing
        ' The 2 by 2 crop starts at (1, 1), so its top-left pixel comes from source row 1, which
        ' holds 2.
        Assert.True(VI.GetPartBitmap(bmp, part, 1, 1, 2, 2))
        Assert.Equal(New Size(2, 2), part.Size)
        Assert.Equal(Color.FromArgb(2, 2, 2), part.GetPixel(0, 0))

        ' Each unmanaged buffer holds 36 bytes, the size of the 4 by 3 image at 3 bytes a pixel,
        ' for the pointer overloads of ImageFlip.
        Dim src As IntPtr = Marshal.AllocHGlobal(36), dst As IntPtr = Marshal.AllocHGlobal(36)
        Try
            Marshal.Copy(data, 0, src, 36)
            Dim out As Byte() = Nothing, tmp As Byte() = Nothing
            Assert.True(VI.ImageFlip(src, 4, 3, 24, dst))
            ' The image is flipped from src into dst and then flipped back into out, so out equals
            ' data again; tmp is passed as a work array.
            Assert.True(VI.ImageFlip(dst, 4, 3, 24, out, tmp))
            Assert.Equal(data, out)
            Assert.True(VI.ImageFlip(data, 4, 3, 24, out))
            Assert.Equal(flipped, out)
            ' out already holds flipped, and flipping it into dst restores data's order.
            ' FillFlipBitmap then flips once more, so pixel (0, 0) reads 3.
            Assert.True(VI.ImageFlip(out, 4, 3, 24, dst, tmp))
            Assert.True(VI.FillFlipBitmap(b2, dst, 0))
            Assert.Equal(Color.FromArgb(3, 3, 3), b2.GetPixel(0, 0))
            ' FlipBitmap takes rows of 4 bytes per pixel: 36 bytes are 3 rows of 3 pixels.
            VI.FlipBitmap(src, 3, 3)
            ' The flipped buffer is read back into out; its three 12-byte rows come out in
            ' reverse, which gives the same bytes as flipped.
            Marshal.Copy(src, out, 0, 36)
            Assert.Equal(flipped, out)
        Finally
            ' The memory is freed in Finally, so a failed assertion does not leak the unmanaged
            ' buffers.
            Marshal.FreeHGlobal(src) : Marshal.FreeHGlobal(dst)
        End Try
    End Sub

    <Fact>
    Public Sub BurnLabelAndTimeIntoFrames()
        ' 160x24 frames, 2 bytes a pixel (rows of 320 bytes); the 12-row boxes fill rows 12 to 23.
        Dim frame As IntPtr = Marshal.AllocHGlobal(7680)
        Try
            ' AllocHGlobal does not clear memory, so the frame is zeroed before it is burned.
            Marshal.Copy(New Byte(7679) {}, 0, frame, 7680)
            Call New BurnBitmap(160, 24, 16, "C1", False, False).BurnNew(frame, True, True, True)
            ' UYVY: label background (motion colour) at row 23, x 18; time box black at x 159.
            Assert.Equal({70, 116, 215}, {Marshal.ReadByte(frame, 7396), Marshal.ReadByte(frame, 7397), Marshal.ReadByte(frame, 7398)})
            ' 7679 is the last byte of the frame, the final byte of pixel 159 on row 23.
            Assert.Equal(16, Marshal.ReadByte(frame, 7679))
            ' The second burn writes into the same frame, so the bytes checked next must come from
            ' this call and not from the first burn.
            Call New BurnBitmapNew(160, 24, 16, "C1", True, False).BurnNew(frame, False, True, False)
            ' YUY2: black label background gives Y 16 then U 128.
            Assert.Equal({16, 128}, {Marshal.ReadByte(frame, 7396), Marshal.ReadByte(frame, 7397)})
        Finally
            Marshal.FreeHGlobal(frame)
        End Try
        ' GetPixelData is called between LockBitmap and UnlockBitmap; a new Bitmap starts with
        ' every pixel zero, so red reads 0.
        Dim fb As New MyFastBitmap(New Bitmap(4, 4))
        fb.LockBitmap()
        Assert.Equal(0, fb.GetPixelData(3, 3).red)
        fb.UnlockBitmap()
    End Sub

    <Fact>
    Public Sub StampLogoAndPolygon()
        Dim img As New Bitmap(200, 100)
        Using g As Graphics = Graphics.FromImage(img)
            g.Clear(Color.White)
        End Using
        ' The stamp must reach the bottom-right corner of the white 200 by 100 image and turn it
        ' black.
        VI.BurnImageTimeStamp(img)
        Assert.Equal(Color.Black.ToArgb(), img.GetPixel(199, 99).ToArgb())
        Dim logo As New Bitmap(10, 5)
        Using g As Graphics = Graphics.FromImage(logo)
            g.Clear(Color.Blue)
        End Using
        ' The 10 by 5 blue logo is expected to cover the image's centre at (100, 50).
        VI.BurnDemoVI(img, logo, New ImageAttributes())
        Assert.Equal(Color.Blue.ToArgb(), img.GetPixel(100, 50).ToArgb())
        Dim square As Point() = {New Point(0, 0), New Point(10, 0), New Point(10, 10), New Point(0, 10)}
        ' Point (5, 5) lies inside the 10 by 10 square, and (15, 5) lies to its right, outside it.
        Assert.True(VI.pnpoly(square, New Point(5, 5)))
        Assert.False(VI.pnpoly(square, New Point(15, 5)))
    End Sub

End Class
