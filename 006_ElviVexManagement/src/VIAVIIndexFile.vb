''' <summary>
''' Frame times of one recorded AVI from its .inx file, laid out as TimestampInxHandler reads it:
''' a 4-byte head, then per frame an Int32 offset in milliseconds from the clip start (frame n at
''' byte (n+1)*4). The clip start is the time the .inx file was created.
''' </summary>
Public Class VIAVIIndexFile
    Private m_Buffer As Byte()
    Private m_StartTime As Date

    Public Sub New(ByVal IndexFile As String)
        m_Buffer = IO.File.ReadAllBytes(IndexFile)
        m_StartTime = IO.File.GetCreationTime(IndexFile)
    End Sub

    Public Function GetFrameTime(ByVal FrameNumber As Integer) As Date
        If FrameNumber = 0 Then Return m_StartTime
        Return m_StartTime.AddMilliseconds(BitConverter.ToInt32(m_Buffer, (FrameNumber + 1) * 4))
    End Function
End Class
