''' <summary>
''' One request to a video server on the command channel, sent serialized by ClassToStream.
''' </summary>
<Serializable()> _
Public Class RequestHeader
    Public CommandCode As Integer
    Public FileName As String = String.Empty
    Public SessionID As String = String.Empty
    Public Parameter1 As String = String.Empty
    Public FrameNumber As Integer
End Class
