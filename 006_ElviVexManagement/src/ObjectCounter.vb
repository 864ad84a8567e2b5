''' <summary>
''' Holds two points (X1,Y1) and (X2,Y2), a name, a direction flag that defaults to True, and a
''' reference size FormWidth by FormHeight that defaults to 464 by 344. X1_decimal and Y1_decimal
''' give the first point as a fraction of that size; for example, X1 of 232 on the default width
''' gives 0.5. No fraction is offered for the second point. A width or height of 0 yields Infinity
''' or NaN instead of throwing, because / is floating-point division. The camera and count ID fields
''' are never set or read here.
''' </summary>
Public Class ObjectCounter
    Dim m_X1 As Integer
    Dim m_X2 As Integer
    Dim m_Y1 As Integer
    Dim m_Y2 As Integer
    Dim m_iCameraID As Integer
    Dim m_iCountID As Integer
    Dim m_iWidth As Integer = 464
    Dim m_iHeight As Integer = 344
    Dim m_strLabel As String
    Dim m_bDirection As Boolean = True
    Property X1() As Integer
        Get
            Return m_X1
        End Get
        Set(value As Integer)
            m_X1 = value
        End Set
    End Property
    Property X2() As Integer
        Get
            Return m_X2
        End Get
        Set(value As Integer)
            m_X2 = value
        End Set
    End Property
    Property Y1() As Integer
        Get
            Return m_Y1
        End Get
        Set(value As Integer)
            m_Y1 = value
        End Set
    End Property
    Property Y2() As Integer
        Get
            Return m_Y2
        End Get
        Set(value As Integer)
            m_Y2 = value
        End Set
    End Property
    Property Name() As String
        Get
            Return m_strLabel
        End Get
        Set(value As String)
            m_strLabel = value
        End Set
    End Property
    Property Direction() As Boolean
        Get
            Return m_bDirection
        End Get
        Set(value As Boolean)
            m_bDirection = value
        End Set
    End Property
    Property FormWidth() As Integer
        Get
            Return m_iWidth
        End Get
        Set(ByVal value As Integer)
            m_iWidth = value
        End Set
    End Property
    Property FormHeight() As Integer
        Get
            Return m_iHeight
        End Get
        Set(ByVal value As Integer)
            m_iHeight = value
        End Set
    End Property
    ReadOnly Property X1_decimal As Double
        Get
            Return X1 / m_iWidth
        End Get
    End Property
    ReadOnly Property Y1_decimal As Double
        Get
            Return Y1 / m_iHeight
        End Get
    End Property

End Class
