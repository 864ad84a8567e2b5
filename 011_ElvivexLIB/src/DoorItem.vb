''' <summary>
''' A door of the access-control system a server knows.
''' </summary>
Public Class DoorItem

    Public DoorName As String
    Public DeviceAddressID As Integer

End Class
