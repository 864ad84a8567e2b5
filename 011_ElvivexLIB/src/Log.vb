Namespace Log

    ''' <summary>
    ''' Only gives the namespace Elvivex.LIB.Log, which Elvivex.UI imports; nothing in it is used.
    ''' </summary>
    Friend Class LogNamespace
    End Class

End Namespace
