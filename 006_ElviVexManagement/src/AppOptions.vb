''' <summary>
''' Holds the application's streaming and display settings, which the constructor loads from the
''' registry and the property setters write back. Each setter updates its field and the matching
''' registry value, storing Booleans as "1" or "0" and integers as text. Most setters skip both
''' steps when the value is unchanged, while miniLayoutTime, ShowCameraLabel and ShowAudioIcon write
''' every time. The constructor clamps the two streaming-second values and falls back to defaults
''' for missing or non-numeric entries, but the setters apply no range checks, so an out-of-range
''' value set at run time is stored as given and only corrected on the next load.
''' </summary>
Public Class AppOptions
    Dim m_AVIStreaming As Boolean
    Dim m_FastAVIStreaming As Boolean
    Dim m_MaxStreamingSeconds As Integer
    Dim m_StartStreamingSeconds As Integer

    Dim m_DefaultWebAVIDemension As Integer

    Dim m_miniLabelTime As Integer

    Dim m_LiveStreamingEnable As Boolean

    Dim m_LiveStreamingLBandwidth As Boolean
    Dim m_bShowCameraLabel As Boolean
    Dim m_bShowAudioIcon As Boolean


    Public Property DefaultWebAVIDemension() As Integer
        Get
            Return m_DefaultWebAVIDemension
        End Get
        Set(ByVal value As Integer)
            ' The registry is written only when the value differs, so assigning the same value
            ' again causes no registry access.
            If (m_DefaultWebAVIDemension <> value) Then
                m_DefaultWebAVIDemension = value
                VISetRegistryValue("DefaultWebAVIDemension", m_DefaultWebAVIDemension.ToString)
            End If
        End Set
    End Property


    Public Property LiveStreamingLBandwidth() As Boolean
        Get
            Return m_LiveStreamingLBandwidth
        End Get

        Set(ByVal value As Boolean)
            If (m_LiveStreamingLBandwidth <> value) Then
                m_LiveStreamingLBandwidth = value
                VISetRegistryValue("LiveStreamingLBandwidth", IIf(m_LiveStreamingLBandwidth, "1", "0"))


            End If
        End Set
    End Property


    Public Property miniLayoutTime() As Integer
        Get
            Return m_miniLabelTime
        End Get
        Set(ByVal value As Integer)
            m_miniLabelTime = value

            ' Stored under the key MiniLabelTime, which the constructor reads back into the same
            ' field.
            VISetRegistryValue("MiniLabelTime", value.ToString)
        End Set
    End Property

    Public Property LiveStreamingEnable() As Boolean
        Get
            Return m_LiveStreamingEnable
        End Get
        Set(ByVal value As Boolean)
            If (m_LiveStreamingEnable <> value) Then
                m_LiveStreamingEnable = value
                VISetRegistryValue("LiveStreamingEnable", IIf(m_LiveStreamingEnable, "1", "0"))

            End If
        End Set
    End Property

    ''' <summary>
    ''' Changes the in-memory value only. Unlike the AVIStreaming setter it writes nothing to the
    ''' registry, so the change lasts only until an AppOptions is constructed from the registry
    ''' again.
    ''' </summary>
    Public Sub SetAVIStreaming(ByVal value As Boolean)
        m_AVIStreaming = value
    End Sub
    Public Property AVIStreaming() As Boolean
        Get
            Return m_AVIStreaming
        End Get
        Set(ByVal value As Boolean)
            If (m_AVIStreaming <> value) Then
                m_AVIStreaming = value


                VISetRegistryValue("AVIStreaming", IIf(m_AVIStreaming, "1", "0"))
            End If
        End Set
    End Property
    Public Property FastAVIStreaming() As Boolean
        Get
            Return m_FastAVIStreaming
        End Get
        Set(ByVal value As Boolean)
            If (m_FastAVIStreaming <> value) Then
                m_FastAVIStreaming = value


                VISetRegistryValue("FastAVIStreaming", IIf(m_FastAVIStreaming, "1", "0"))
            End If
        End Set
    End Property
    Public Property MaxStreamingSeconds() As Integer
        Get
            Return m_MaxStreamingSeconds
        End Get
        Set(ByVal value As Integer)
            If (m_MaxStreamingSeconds <> value) Then
                m_MaxStreamingSeconds = value


                VISetRegistryValue("MaxStreamingSeconds", m_MaxStreamingSeconds.ToString)
            End If
        End Set
    End Property
    Public Property StartStreamingSeconds() As Integer
        Get
            Return m_StartStreamingSeconds
        End Get
        Set(ByVal value As Integer)
            If (m_StartStreamingSeconds <> value) Then
                m_StartStreamingSeconds = value
                VISetRegistryValue("StartStreamingSeconds", m_StartStreamingSeconds.ToString)
            End If
        End Set
    End Property

    Public Property ShowCameraLabel() As Boolean
        Get
            Return m_bShowCameraLabel
        End Get
        Set(ByVal value As Boolean)
            m_bShowCameraLabel = value
            VISetRegistryValue("ShowCameraLabel", IIf(value, "1", "0"))
        End Set
    End Property

    Public Property ShowAudioIcon() As Boolean
        Get
            Return m_bShowAudioIcon
        End Get
        Set(ByVal value As Boolean)
            m_bShowAudioIcon = value
            VISetRegistryValue("ShowAudioIcon", IIf(value, "1", "0"))
        End Set
    End Property


    ''' <summary>
    ''' Boolean defaults depend on how the registry text is tested. AVIStreaming, FastAVIStreaming
    ''' and ShowCameraLabel are True only for "1". LiveStreamingEnable and LiveStreamingLBandwidth
    ''' are True unless the text is "0", so a missing value enables them. ShowAudioIcon is True when
    ''' its value is missing or "1".
    ''' </summary>
    Public Sub New()
        Dim k As String = VIGetRegistryValue("AVIStreaming")
        If (k = "1") Then
            m_AVIStreaming = True
        Else
            m_AVIStreaming = False
        End If


        k = VIGetRegistryValue("FastAVIStreaming")
        If (k = "1") Then
            m_FastAVIStreaming = True
        Else
            m_FastAVIStreaming = False
        End If

        k = VIGetRegistryValue("MaxStreamingSeconds")
        ' CInt rounds numeric text, so "3.6" becomes 4. A stored 0 is then raised to 1 and 35
        ' lowered to 20, while missing or non-numeric text gives 5.
        If (IsNumeric(k)) Then
            m_MaxStreamingSeconds = CInt(k)
            If (m_MaxStreamingSeconds < 1) Then
                m_MaxStreamingSeconds = 1
            End If
            If (m_MaxStreamingSeconds > 20) Then
                m_MaxStreamingSeconds = 20
            End If
        Else
            m_MaxStreamingSeconds = 5
        End If

        k = VIGetRegistryValue("MiniLabelTime")
        ' No range is applied here; missing or non-numeric text gives 5.
        If (IsNumeric(k)) Then
            m_miniLabelTime = CInt(k)
        Else
            m_miniLabelTime = 5
        End If

        'DefaultWebAVIDemension
        k = VIGetRegistryValue("DefaultWebAVIDemension")
        ' Falls back to 0 for missing or non-numeric text, and no range is applied.
        If (IsNumeric(k)) Then
            m_DefaultWebAVIDemension = CInt(k)
        Else
            m_DefaultWebAVIDemension = 0
        End If

        k = VIGetRegistryValue("StartStreamingSeconds")
        If (IsNumeric(k)) Then
            m_StartStreamingSeconds = CInt(k)
            If (m_StartStreamingSeconds < 0) Then
                m_StartStreamingSeconds = 0
            End If
            If (m_StartStreamingSeconds > 20) Then
                m_StartStreamingSeconds = 20
            End If
        Else
            m_StartStreamingSeconds = 0
        End If

        ' Start must stay below Max, and this check runs after both are clamped. With Max 5, a
        ' stored Start of 7 passes the 0..20 clamp and is then reset to 0 here; with Max 20 and
        ' Start 20 it also becomes 0.
        If (m_StartStreamingSeconds >= m_MaxStreamingSeconds) Then
            m_StartStreamingSeconds = 0
        End If

        'LiveStreamingEnable
        k = VIGetRegistryValue("LiveStreamingEnable")
        If (k = "0") Then
            m_LiveStreamingEnable = False
        Else
            m_LiveStreamingEnable = True
        End If

        k = VIGetRegistryValue("LiveStreamingLBandwidth")
        If (k = "0") Then
            m_LiveStreamingLBandwidth = False
        Else
            m_LiveStreamingLBandwidth = True
        End If

        k = VIGetRegistryValue("ShowCameraLabel")
        If k Is Nothing Then
            k = "0"
        End If
        If (k = "1") Then
            m_bShowCameraLabel = True
        Else
            m_bShowCameraLabel = False
        End If

        k = VIGetRegistryValue("ShowAudioIcon")
        If k Is Nothing Then
            k = "1"
        End If
        If (k = "1") Then
            m_bShowAudioIcon = True
        Else
            m_bShowAudioIcon = False
        End If
    End Sub
End Class
