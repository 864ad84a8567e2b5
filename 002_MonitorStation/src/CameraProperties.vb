''' <summary>
''' Layout lives in the designer part; Enter presses OK, returning DialogResult.OK.
''' </summary>
Public Class CameraProperties

End Class
