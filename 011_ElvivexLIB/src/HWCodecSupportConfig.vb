''' <summary>
''' Whether a hardware video decoder serves H.264 and H.265 here. No such decoder is used, so
''' both stay False.
''' </summary>
Public Class HWCodecSupportConfig

    Public Shared bIsH264HWDecoderSupported As Boolean
    Public Shared bIsH265HWDecoderSupported As Boolean

End Class
