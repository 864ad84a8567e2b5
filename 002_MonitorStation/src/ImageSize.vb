''' <summary>
''' An empty class that declares no members and has no behavior.
''' </summary>
Public Class ImageSize

End Class
