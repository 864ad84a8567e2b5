''' <summary>
''' Keeps an in-memory list of cameras, fills it from the CAMERAS table, and holds at most one open
''' stream, for the selected camera. A load method must run first. Until then the list is empty, so
''' selection finds nothing and PTZCommand does nothing because no stream exists. Every selection
''' path closes the previous stream before opening one for the new camera. The SelectCamera
''' overloads also show a CameraSelectedInfo popup, and that popup is what announces the switch.
''' </summary>
Public Class CameraContainer

    Dim m_iServerID As Integer
    Dim m_Cameras As New Elvivex.LIB.Cameras
    Private m_iCurrentCamera As Integer
    Private m_CurrentStream As Elvivex.LIB.VIStream

    Public Property CurrentCameraID() As Integer
        Get
            Return m_iCurrentCamera
        End Get
        Set(ByVal value As Integer)
            ' The ID is stored even when no camera matches. In that case the old stream is still
            ' closed and left as Nothing, so later PTZ commands are ignored. Unlike SelectCamera,
            ' this setter shows no popup.
            m_iCurrentCamera = value

            Dim cam As Elvivex.LIB.Camera = m_Cameras.GetCameraID(value)


            If m_CurrentStream IsNot Nothing Then
                m_CurrentStream.Close()
                m_CurrentStream = Nothing
            End If
            If cam IsNot Nothing Then
                m_CurrentStream = Elvivex.LIB.Board.GetStream(cam)
            End If
        End Set
    End Property
    Sub LoadAllServers()
        ' Clearing first means repeated loads replace the list instead of appending duplicates. If
        ' the query returns Nothing, the list stays empty.
        m_Cameras.Clear()

        Dim strSQL As String
        Dim DSCameraList As DataSet = Nothing
        Dim datRow As DataRow
        Dim iCameraID As Integer

        strSQL = "SELECT CameraID FROM CAMERAS"
        DSCameraList = Elvivex.LIB.SQLDB.VIExecuteDatesetE(strSQL, "", 0)
        If Not DSCameraList Is Nothing Then
            If Not DSCameraList.Tables(0) Is Nothing Then

                For Each datRow In DSCameraList.Tables(0).Rows
                    ' CInt needs a numeric CameraID. Each camera then fills itself through its own
                    ' LoadData call, so N rows mean N LoadData calls.
                    iCameraID = CInt(datRow("CameraID"))

                    Dim cam As Elvivex.LIB.Camera = New Elvivex.LIB.Camera()

                    cam.LoadData(iCameraID)
                    m_Cameras.Add(cam)
                Next

            End If

        End If

    End Sub
    Public Sub LoadServerID(ByVal iServerID As Integer)
        m_Cameras.Clear()

        Dim strSQL As String
        Dim DSCameraList As DataSet = Nothing
        Dim datRow As DataRow
        Dim iCameraID As Integer

        ' The integer is appended as text, so server 3 gives WHERE ServerID = 3. Everything else
        ' works as in LoadAllServers.
        strSQL = "SELECT CameraID FROM CAMERAS WHERE ServerID = " & iServerID
        DSCameraList = Elvivex.LIB.SQLDB.VIExecuteDatesetE(strSQL, "", 0)
        If Not DSCameraList Is Nothing Then
            If Not DSCameraList.Tables(0) Is Nothing Then

                For Each datRow In DSCameraList.Tables(0).Rows
                    iCameraID = CInt(datRow("CameraID"))

                    Dim cam As Elvivex.LIB.Camera = New Elvivex.LIB.Camera()

                    cam.LoadData(iCameraID)
                    m_Cameras.Add(cam)
                Next

            End If

        End If
    End Sub
    Public Sub PTZCommand(ByVal ptzAct As String, ByVal speed As Integer)
        ' Does nothing until a camera with a stream has been selected.
        If m_CurrentStream Is Nothing Then Exit Sub
        m_CurrentStream.doPTZAction(ptzAct, speed)
    End Sub
    Public Sub SelectCamera(ByVal CameraID As Integer)

        If m_Cameras Is Nothing Then Exit Sub

        ' Only the first camera with an equal ID is taken. If none matches, the current camera and
        ' stream are left unchanged.
        For Each cam As Elvivex.LIB.Camera In m_Cameras
            If cam.CameraID = CameraID Then
                m_iCurrentCamera = cam.CameraID
                If m_CurrentStream Is Nothing = False Then
                    m_CurrentStream.Close()
                End If
                m_CurrentStream = Elvivex.LIB.Board.GetStream(cam)

                ' The popup's Load handler reads these IDs to send the switch event, so they must
                ' be set before Show.
                Dim selectInfo As New CameraSelectedInfo
                selectInfo.CameraName = cam.CameraName

                selectInfo.CameraID = cam.CameraID
                selectInfo.ServerID = cam.ServerID
                selectInfo.Show()

                Exit Sub
            End If

        Next
    End Sub
    Public Sub SelectCamera(ByVal strCam As String)
        If m_Cameras Is Nothing Then Exit Sub

        For Each cam As Elvivex.LIB.Camera In m_Cameras
            ' Contains is a case-sensitive substring test applied in list order. With Gate 1
            ' listed before Gate 10, the text Gate 1 selects Gate 1, and an empty string matches
            ' the first camera.
            If cam.CameraName.Contains(strCam) Then
                m_iCurrentCamera = cam.CameraID
                If m_CurrentStream Is Nothing = False Then
                    m_CurrentStream.Close()
                End If
                m_CurrentStream = Elvivex.LIB.Board.GetStream(cam)

                Dim selectInfo As New CameraSelectedInfo
                selectInfo.CameraName = cam.CameraName
                selectInfo.CameraID = cam.CameraID
                selectInfo.ServerID = cam.ServerID
                selectInfo.Show()

                Exit Sub
            End If
        Next
    End Sub
End Class
