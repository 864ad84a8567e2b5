Namespace Global.ElviVex.Utility
    ''' <summary>
    ''' Base of the audio decoders: the codec standard and conversion chosen at creation.
    ''' </summary>
    Public MustInherit Class VIAudioDecoder
        Protected m_StandardID As Management.AudioCodecStandard
        Protected m_ConversionID As Management.AudioCodingStyle

        Public Sub New(ByVal StandardID As Management.AudioCodecStandard, ByVal ConversionID As Management.AudioCodingStyle)
            m_StandardID = StandardID
            m_ConversionID = ConversionID
        End Sub

        ''' <summary>
        ''' Two abstract forms, one on managed byte arrays and one on Integer addresses. The output
        ''' and its length come back by reference, and reset is False unless it is passed.
        ''' </summary>
        Public MustOverride Function DecodingSamples(ByVal InputBuffer() As Byte, ByVal InputBufLen As Integer, ByRef OutputBuffer() As Byte, ByRef OutputBufLen As Integer, Optional ByVal reset As Boolean = False) As Boolean
        Public MustOverride Function DecodingSamples(ByVal InputBuffer As Integer, ByVal InputBufLen As Integer, ByRef OutputBuffer As Integer, ByRef OutputBufLen As Integer, Optional ByVal reset As Boolean = False) As Boolean

        ''' <summary>
        ''' Has an empty body, so a decoder with nothing to release need not override Close.
        ''' </summary>
        Public Overridable Sub Close()
        End Sub
    End Class
End Namespace
