' Settings dialog: on load it copies the server, user, password and deadzone values from
' Initialization into its controls, and OK writes the edited values back before closing, while
' Cancel closes without touching Initialization.
Imports Microsoft.DirectX.DirectInput
Imports System.Math

Public Class MainDisplay

    Private WithEvents m_Joystick As VIJoystick 'Reference to ourjoystick class.

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.favicon32
        LoadData()

    End Sub

    Private Sub LoadData()
        txtPassword.Text = Initialization.Password
        txtPtzUser.Text = Initialization.SendToUser
        txtServerIP.Text = Initialization.TransportServerIP
        numPort.Value = Initialization.TransportServerPort
        txtUser.Text = Initialization.User
        numDeadzone.Value = Initialization.JoystickDeadzone
    End Sub

    'Reads the textbox content into the Initialization settings.

    Private Sub SaveData()
        Initialization.SetPassword = txtPassword.Text
        Initialization.SetSendToUser = txtPtzUser.Text
        Initialization.SetTransportServerIP = txtServerIP.Text
        ' CInt converts the Decimal spinner value to Integer, rounding any fraction to the nearest
        ' even number, e.g. 2.5 becomes 2.
        Initialization.SetTransportServerPort = CInt(numPort.Value)
        Initialization.SetUser = txtUser.Text
        Initialization.Deadzone = CInt(numDeadzone.Value)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Saving must come before Close, since the values are read from this form's controls.
        SaveData()
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
