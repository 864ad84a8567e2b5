Public Class MapContainerPage

    ''' <summary>
    ''' Add any setup after InitializeComponent, which creates and lays out the controls.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
