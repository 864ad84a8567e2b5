Imports Elvivex.UI

Namespace My.Resources

    ''' <summary>
    ''' The window icon: the OEM icon while OEM branding is on, else the product's own "viewer"
    ''' icon from Resources.resx (a blank placeholder, compiled by Mono's resgen).
    ''' </summary>
    Friend Class OEMManagement

        Public Shared Function viewer() As System.Drawing.Icon
            If Not OEMControl.glbOEMControl Is Nothing AndAlso OEMControl.glbOEMControl.OEMEnabled AndAlso Not OEMControl.glbOEMControl.OEMIcon Is Nothing Then
                Return OEMControl.glbOEMControl.OEMIcon
            Else
                Return CType(New Global.System.Resources.ResourceManager("Resources", GetType(OEMManagement).Assembly).GetObject("viewer"), System.Drawing.Icon)
            End If
        End Function

    End Class

End Namespace
