Imports ElviVex.Management

''' <summary>
''' ToString gives the location name followed by LoadData's first argument, 5, in parentheses. A
''' camera handed that Location reports the name as its CameraName.
''' </summary>
Public Class ManagementBuildTests

    <Fact>
    Public Sub LocationNameSetByServerIsReadByCamera()
        Dim srv As New Server()
        srv.LoadData(5, "S1", True, "127.0.0.1", 2, "Lobby", 4, 0, 10, "D:\Data\", 11111, False, "")
        Assert.Equal("Lobby(5)", srv.ToString())
        Dim cam As New Camera()
        cam.Location = srv.Location
        Assert.Equal("Lobby", cam.CameraName)
    End Sub

End Class
