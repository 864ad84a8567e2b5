''' <summary>
''' Adds no members or behavior to the class it declares.
''' </summary>
Public Class MonitorLoginInitialization

End Class
