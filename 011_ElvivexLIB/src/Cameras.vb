Public Class Cameras
    Inherits ElviVex.Management.Cameras

    ''' <summary>
    ''' The first camera with this ID, or Nothing.
    ''' </summary>
    Public Function GetCameraID(ByVal cameraID As Integer) As Camera
        For Each c As ElviVex.Management.Camera In List
            If c.CameraID = cameraID Then Return TryCast(c, Camera)
        Next
        Return Nothing
    End Function

End Class
