''' <summary>
''' An event for the servers and stations, sent serialized inside a RequestHeaderObj.
''' </summary>
<Serializable()> _
Public Class ServerEventItem

    Public Enum EventType
        CameraSwitch
    End Enum

    Public GetEvent As EventType
    Public iData1 As Integer
    Public iData2 As Integer
    Public iData3 As Integer
    Public strData1 As String

End Class
