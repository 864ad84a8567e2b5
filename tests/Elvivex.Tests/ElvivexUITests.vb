Imports Elvivex.LIB
Imports Elvivex.UI

' Elvivex.UI (010, VB): the door-state action dialog through its own controls.
Public Class ElvivexUITests

    ''' <summary>
    ''' Searches child controls recursively and takes the first match. A missing name or a wrong
    ''' type throws, which fails the test.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(frm As Form, name As String) As T
        Return DirectCast(frm.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub ActionSetDoorStateShowsAndWritesBackDoorAndState()
        Dim lsi As New LocalServerItem
        lsi.DoorItems.Add(New DoorItem With {.DoorName = "Front", .DeviceAddressID = 11})
        lsi.DoorItems.Add(New DoorItem With {.DoorName = "Back", .DeviceAddressID = 12})
        ' DoorID 12 is the DeviceAddressID of the second door, so the dialog has to pick the door
        ' by address, not by list position.
        Dim act As New DoorState_Action With {.Name = "Night", .DoorID = 12, .DoorState = AccessControl.DoorState.Unlock}

        Using frm As New ActionSetDoorState
            frm.Initialize(act, lsi)
            frm.Show()
            Assert.Equal("Night", Find(Of TextBox)(frm, "txtName").Text)
            Assert.Equal("Back", Find(Of ComboBox)(frm, "cboDoors").Text)
            Assert.Equal("Unlock", Find(Of ComboBox)(frm, "cboDoorState").Text)
            Find(Of TextBox)(frm, "txtName").Text = "Lock front"
            Find(Of ComboBox)(frm, "cboDoors").SelectedIndex = 0
            ' Index 3 of the state list is expected to be Lockdown, as the assert after OK shows.
            Find(Of ComboBox)(frm, "cboDoorState").SelectedIndex = 3
            Find(Of Button)(frm, "btnOk").PerformClick()
        End Using
        Assert.Equal("Lock front", act.Name)
        Assert.Equal(11, act.DoorID)
        Assert.Equal(AccessControl.DoorState.Lockdown, act.DoorState)

        ' An ID that matches no door makes the dialog fall back to the first door, Front.
        act.DoorID = 99
        Using frm As New ActionSetDoorState
            frm.Initialize(act, lsi)
            frm.Show()
            Assert.Equal("Front", Find(Of ComboBox)(frm, "cboDoors").Text)
        End Using
    End Sub

End Class
