''' <summary>
''' Event arguments holding four public integer fields and a ptzAction string.
''' </summary>
Public Class JoystickMoveEventArgs
    Inherits System.EventArgs

    Public x As Integer
    Public y As Integer
    Public z As Integer
    Public rz As Integer
    Public ptzAction As String
End Class
