''' <summary>
''' Holds the DoorState enum: five door states, Admit through Unlock.
''' </summary>
Public Class AccessControl

    Public Enum DoorState
        Admit
        Schedule
        Lock
        Lockdown
        Unlock
    End Enum

End Class
