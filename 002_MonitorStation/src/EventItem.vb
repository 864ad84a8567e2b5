''' <summary>
''' Holds three string values, an event name, a server name and an event type. Each sits behind a
''' read/write property with its own private backing field, and no checks or conversions are applied
''' on get or set.
''' </summary>
Public Class EventItem
    Private m_strEventName As String
    Public Property EventName() As String
        Get
            Return Me.m_strEventName
        End Get
        Set(ByVal value As String)
            Me.m_strEventName = value
        End Set
    End Property
    Private m_strServerName As String
    Public Property ServerName() As String
        Get
            Return Me.m_strServerName
        End Get
        Set(ByVal value As String)
            Me.m_strServerName = value
        End Set
    End Property

    Private m_strEventType As String
    Public Property EventType() As String
        Get
            Return Me.m_strEventType
        End Get
        Set(ByVal value As String)
            Me.m_strEventType = value
        End Set
    End Property
End Class
