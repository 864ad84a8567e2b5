' Keeps recent audio chunks in a bounded FIFO queue. EnQueueBuffer appends a chunk and drops the
' oldest once the count passes MaxSize, and Ready2Transfer reports when NormalSize or more chunks
' are waiting.
Imports ElviVex.Utility.AVIShare

Public Class VIAudioManager
    Private m_AudioWaveFormat As WAVEFORMATEX

    Private m_AudioBuffer As New Queue

    Const MaxSize As Integer = 50
    Const NormalSize As Integer = 10

    Public ReadOnly Property AudioBuffer As Queue
        Get
            Return m_AudioBuffer
        End Get
    End Property

    Public Function Ready2Transfer() As Boolean
        Return (m_AudioBuffer.Count >= NormalSize)
    End Function

    Public Sub EnQueueBuffer(ByVal ad As VIAudioBuffer)
        m_AudioBuffer.Enqueue(ad)
        ' With MaxSize 50, the 51st chunk pushes out the oldest one, so the count stays at 50.
        If m_AudioBuffer.Count > MaxSize Then
            m_AudioBuffer.Dequeue()
        End If
    End Sub


End Class

Public Structure VIAudioBuffer
    Public AudioFormat As VIAudioFormat
    Public AudioBuffer() As Byte
    Public Time As System.DateTime
    Public duration As Integer
    Public resetFlag As Boolean


    Public Sub FillData(ByVal src() As Byte, ByVal startIndex As Integer, ByVal len As Integer, _
                        ByVal af As VIAudioFormat, _
                        ByVal flag As Boolean, _
                        ByVal t As DateTime, _
                        ByVal dur As Integer)
        ' Allocates exactly len bytes before copying from startIndex. A len of zero gives an empty
        ' array, and a range past the end of src makes Array.Copy throw.
        ReDim AudioBuffer(len - 1)
        Array.Copy(src, startIndex, AudioBuffer, 0, len)
        AudioFormat = af
        duration = dur
        Time = t
        resetFlag = flag
    End Sub
End Structure
