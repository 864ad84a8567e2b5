Imports Elvivex.UI

Namespace My.Resources

    Public Class OEMManagement

        Public Shared Function viewer() As System.Drawing.Icon
            If Not OEMControl.glbOEMControl Is Nothing AndAlso OEMControl.glbOEMControl.OEMEnabled AndAlso Not OEMControl.glbOEMControl.OEMIcon Is Nothing Then
                Return OEMControl.glbOEMControl.OEMIcon
            Else
                Return Resources.VI_ICON
            End If
        End Function

        Public Shared Function MonitorStation() As String
            If Not OEMControl.glbOEMControl Is Nothing AndAlso OEMControl.glbOEMControl.OEMEnabled AndAlso Not String.IsNullOrEmpty(OEMControl.glbOEMControl.OEMAppName) Then
                Return OEMControl.glbOEMControl.OEMAppName
            Else
                Return My.Resources.Resources.MonitorStation
            End If
        End Function

    End Class

End Namespace
