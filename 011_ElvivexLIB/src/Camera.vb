''' <summary>
''' The camera record of ElviVex.Management, loaded by its ID alone.
''' </summary>
Public Class Camera
    Inherits ElviVex.Management.Camera

    ''' <summary>
    ''' Loads the camera with this ID through SQLDB.glbConnectionString. Returns False when no row
    ''' matches.
    ''' </summary>
    Public Function LoadData(ByVal cameraID As Integer) As Boolean
        ConnectionString = SQLDB.glbConnectionString
        Return Load(0, 0, cameraID)
    End Function

    ''' <summary>
    ''' The camera's RecordTypeID under its type's name.
    ''' </summary>
    Public Property RecordingType() As VITypes.RecordingType
        Get
            Return CType(RecordTypeID, VITypes.RecordingType)
        End Get
        Set(ByVal value As VITypes.RecordingType)
            RecordTypeID = CShort(value)
        End Set
    End Property

End Class
