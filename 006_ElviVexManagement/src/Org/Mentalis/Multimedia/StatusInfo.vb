Imports System

Namespace Org.Mentalis.Multimedia
    '''<summary>
    '''This is an enum of possible states that a media source can be in 
    '''</summary>
    Public Enum StatusInfo
        ''' <summary>
        ''' Playing is 0, so a StatusInfo left at its default value reads as Playing, not Unknown.
        ''' </summary>
        Playing = 0
        Paused = 1
        Stopped = 2
        Unknown = 3
    End Enum
End Namespace
