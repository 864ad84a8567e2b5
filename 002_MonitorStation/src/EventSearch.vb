' A search form loads every VideoFilesLogType value into cboEventType with VideoLost preselected.
' Its read-only properties return the chosen start and end times, the selected event type and a
' fixed record limit of 100.
Imports Elvivex.LIB.VITypes
Imports Infragistics.Win.UltraWinGrid
Partial Public Class EventSearch
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Dim enumList = New List(Of VideoFilesLogType)
        For Each m In [Enum].GetValues(GetType(VideoFilesLogType))
            enumList.Add(CType(m, VideoFilesLogType))
        Next
        ' Sets VideoLost as the value and text before the list is bound as the data source.
        cboEventType.SetInitialValue(Elvivex.LIB.VITypes.VideoFilesLogType.VideoLost, Elvivex.LIB.VITypes.VideoFilesLogType.VideoLost.ToString())
        cboEventType.DataSource = enumList
    End Sub
    Private Sub cboEventType_InitializeLayout(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles cboEventType.InitializeLayout
        ' Fits the columns to the dropdown width and hides the headers.
        e.Layout.AutoFitStyle = AutoFitStyle.ResizeAllColumns
        e.Layout.Bands(0).ColHeadersVisible = False
    End Sub
    Public Enum EventDisplayMethod
        ByDescription
        ByThumbnail
    End Enum
    Public ReadOnly Property StartTime() As DateTime
        Get
            Return CDate(dtStart.Value)
        End Get

    End Property

    Public ReadOnly Property EndTime() As DateTime
        Get
            Return CDate(dtEnd.Value)
        End Get

    End Property
    Public ReadOnly Property EventType() As VideoFilesLogType
        Get
            Return CType(cboEventType.Value, VideoFilesLogType)
        End Get
    End Property
    Public ReadOnly Property MaxRecordCount() As Integer
        Get
            ' Fixed at 100, and no control on the form changes it.
            Return 100
        End Get
    End Property


End Class
