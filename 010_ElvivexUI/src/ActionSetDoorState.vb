' Lets the user edit a door-state task action, choosing its name, target door and door state.
' Initialize must run before the form is shown, because the Load handler reads the stored action
' and server item to fill the text box and both combo boxes. The combos hold wrapper items that
' display a name and carry the underlying value. On OK those values are written back into the same
' action object; Cancel leaves it untouched.
Imports Elvivex.LIB

Namespace Elvivex.UI
Public Class ActionSetDoorState
    Implements ActionSetupInterface

    Private _action As DoorState_Action
    Private _lsi As LocalServerItem

    ''' <summary>
    ''' The combo box shows ToString, so the item displays Name while keeping the enum value for the
    ''' write-back in btnOk_Click.
    ''' </summary>
    Private Class DoorStateComboItem
        Public Property Name As String
        Public Property DoorState As AccessControl.DoorState
        Public Sub New(ByVal stateName As String, state As AccessControl.DoorState)
            Name = stateName
            DoorState = state
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

    ''' <summary>
    ''' Pairs a door's display name with its DoorItem so OK can read DeviceAddressID from the
    ''' selection.
    ''' </summary>
    Private Class DoorComboItem
        Public Property Name As String
        Public Property DoorItem As DoorItem

        Public Sub New(ByVal doorName As String, di As DoorItem)
            Name = doorName
            DoorItem = di
        End Sub

        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class
    Public Sub Initialize(ta As TaskAction, ByRef lsi As LocalServerItem) Implements ActionSetupInterface.Initialize
        _action = ta
        _lsi = lsi
    End Sub

    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult Implements ActionSetupInterface.ShowDialog
        Return MyBase.ShowDialog()
    End Function

    Private Sub ActionSetDoorState_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Me.Icon = My.Resources.OEMManagement.viewer()
        LoadUI()
    End Sub

    Private Sub LoadUI()
        txtName.Text = _action.Name
        LoadDoorCombo()
        LoadDoorStateCombo()
    End Sub

    Private Sub LoadDoorCombo()
        Dim sel As DoorComboItem = Nothing
        For Each di As DoorItem In _lsi.DoorItems
            Dim dci As New DoorComboItem(di.DoorName, di)
            cboDoors.Items.Add(dci)
            ' Doors match on DeviceAddressID. If none matches, the first door is picked, and if
            ' the list is empty nothing is selected.
            If di.DeviceAddressID = _action.DoorID Then sel = dci
        Next
        If sel IsNot Nothing Then
            cboDoors.SelectedItem = sel
        Else
            If cboDoors.Items.Count > 0 Then
                cboDoors.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub LoadDoorStateCombo()
        cboDoorState.Items.Clear()
        cboDoorState.Items.Add(New DoorStateComboItem("Admit", AccessControl.DoorState.Admit))
        cboDoorState.Items.Add(New DoorStateComboItem("Schedule", AccessControl.DoorState.Schedule))
        cboDoorState.Items.Add(New DoorStateComboItem("Lock", AccessControl.DoorState.Lock))
        cboDoorState.Items.Add(New DoorStateComboItem("Lockdown", AccessControl.DoorState.Lockdown))
        cboDoorState.Items.Add(New DoorStateComboItem("Unlock", AccessControl.DoorState.Unlock))
        ' Index 2 is "Lock", which stays selected when the action's current state matches none of
        ' the five entries.
        cboDoorState.SelectedIndex = 2

        For Each o As DoorStateComboItem In cboDoorState.Items
            If o.DoorState = _action.DoorState Then
                cboDoorState.SelectedItem = o
                Exit For
            End If
        Next
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        _action.Name = txtName.Text
        ' With no door selected, DoorID keeps its previous value.
        If cboDoors.SelectedItem IsNot Nothing Then
            _action.DoorID = DirectCast(cboDoors.SelectedItem, DoorComboItem).DoorItem.DeviceAddressID
        End If
        _action.DoorState = DirectCast(cboDoorState.SelectedItem, DoorStateComboItem).DoorState
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Closes without copying any field back, so the action keeps its original values.
        Me.Close()
    End Sub

End Class
End Namespace
