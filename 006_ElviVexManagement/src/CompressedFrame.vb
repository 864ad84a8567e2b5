' Wraps captured media in managed byte arrays. CompressedFrame copies a compressed video frame
' from an unmanaged address, putting a header in front on key frames, or it takes over an existing
' array. ComressedGOP collects frames in the order they are added and tracks the first and last
' frame index and capture time. AudioSegment copies a raw audio buffer from an unmanaged address.
Imports System.Collections
Imports System.Runtime.InteropServices

Public Class CompressedFrame
    Public MyData As Byte()

    Public CaptureTime As DateTime
    Public IsKey As Boolean
    Public FrameIndex As Long
    Private lHeader As Byte() = Nothing

    Public Sub New(ByVal pData As Integer, ByVal len As Integer, ByVal isKey As Integer, ByVal timestamp As DateTime, ByVal frIndex As Long, Optional ByVal header As Byte() = Nothing)
        'Copy the header and the frame into a queue entity
        Dim newLen As Integer = len
        Dim adr As New IntPtr(pData)
        CaptureTime = timestamp
        Me.IsKey = isKey <> 0
        Me.FrameIndex = frIndex

        ' Only key frames get the header. For example, a 20-byte header and len 1000 give a
        ' 1020-byte MyData whose frame bytes start at offset 20. Non-key frames ignore header
        ' entirely.
        If isKey <> 0 Then
            If Not header Is Nothing Then
                lHeader = header
                newLen += header.Length
                ReDim MyData(newLen - 1)
                Array.Copy(lHeader, 0, MyData, 0, lHeader.Length)
                Marshal.Copy(adr, MyData, lHeader.Length, len)
            Else
                ReDim MyData(len - 1)
                Marshal.Copy(adr, MyData, 0, len)
            End If
        Else
            ReDim MyData(len - 1)
            Marshal.Copy(adr, MyData, 0, len)
        End If
    End Sub

    ' Used to create a compressed frame from 
    ' an existent device data
    Public Sub New(ByVal pData As Byte(), ByVal isKey As Integer, ByVal timestamp As DateTime, ByVal frIndex As Long, ByVal deepCopy As Boolean)
        Me.CaptureTime = timestamp
        Me.IsKey = isKey <> 0
        Me.FrameIndex = frIndex
        ' With deepCopy False the frame shares pData, so later writes to that array show through
        ' MyData.
        If deepCopy Then
            ReDim Me.MyData(pData.Length - 1)
            Array.Copy(pData, MyData, MyData.Length)
        Else
            Me.MyData = pData
        End If

    End Sub
End Class
Public Class ComressedGOP
    Public dataFrameList As ArrayList = New ArrayList()
    Public StartFrameIndex As Long = -1
    Public EndFrameIndex As Long = -1
    Public StartFrameCaptureTime As DateTime
    Public EndFrameCaptureTime As DateTime

    Public Sub AddNew(ByVal fr As CompressedFrame)
        dataFrameList.Add(fr)
        ' -1 marks an empty group, so the start values come only from the first frame added, while
        ' the end values follow every add.
        If StartFrameIndex = -1 Then
            StartFrameIndex = fr.FrameIndex
            StartFrameCaptureTime = fr.CaptureTime
        End If
        EndFrameIndex = fr.FrameIndex
        EndFrameCaptureTime = fr.CaptureTime
    End Sub
End Class
Public Class AudioSegment
    Public buffer As Byte()
    Public CaptureTime As DateTime
    Public Sub New(ByVal bufferAdr As Integer, ByVal bufferLen As Integer, ByVal capTime As DateTime)
        ReDim buffer(bufferLen - 1)
        Dim ax As New IntPtr(bufferAdr)
        Marshal.Copy(ax, buffer, 0, bufferLen)
        CaptureTime = capTime
    End Sub
End Class
