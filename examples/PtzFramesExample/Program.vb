Imports ELVOLOR

' Prints the Pelco-D frames for a move, its stop and a preset call, as they would go out on the
' serial line in list order.
Module Program

    Sub Main()
        Dim protocol As IPTZProtocol = New PecoDProtocol()
        Show("Pan left, address 1, speed 50", protocol.doPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50))
        Show("Stop", protocol.stopPTZOperation(PTZActions.Pan_Tilt_Left, 1, 50))
        Show("Go to preset 3", protocol.GotoPreset(1, 3))
    End Sub

    Private Sub Show(ByVal what As String, ByVal frames As ArrayList)
        For Each frame As Byte() In frames
            Console.WriteLine("{0,-31}{1}", what, BitConverter.ToString(frame))
        Next
    End Sub
End Module
