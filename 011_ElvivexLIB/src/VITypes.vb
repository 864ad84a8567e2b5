''' <summary>
''' The type numbers the station's classes share.
''' </summary>
Public Class VITypes

    ''' <summary>
    ''' Numbered as ElviVex.Management.IPRecordType and the camera's RecordTypeID.
    ''' </summary>
    Public Enum RecordingType
        Disabled = ElviVex.Management.IPRecordType.RECORDOFF
        AlwaysOn = ElviVex.Management.IPRecordType.RECORDALWAYS
        MotionOnly = ElviVex.Management.IPRecordType.RECORDMOTION
    End Enum

    Public Enum VideoFilesLogType
        VideoLost
    End Enum

    Public Enum ClientType
        WEBCLIENT_RAWDATA
    End Enum

    ''' <summary>
    ''' Kept clear of the numbers of ElviVex.Management.CommandCodes, which share the channel.
    ''' </summary>
    Public Enum CommandCodes
        VIE_CMD_Send_Server_Event = 1000
    End Enum

End Class
