' Lets the user view and change one camera's recording mode. The caller sets Cam and LSI before
' showing the form. Load turns the camera's RecordingType into one of three radio buttons. OK runs
' Save, which writes the choice back, sends the camera to the server and updates the streaming
' status, and then closes the form.
Option Explicit On
Option Strict On

Imports Elvivex

Public Class ChangeRecordType

    Private m_lsi As UI.LocalServerItem
    Private m_Camera As [LIB].Camera

    Public Property Cam() As [LIB].Camera
        Get
            Return m_Camera
        End Get
        Set(ByVal value As [LIB].Camera)
            m_Camera = value
        End Set
    End Property

    Public Property LSI() As UI.LocalServerItem
        Get
            Return m_lsi
        End Get
        Set(ByVal value As UI.LocalServerItem)
            m_lsi = value
        End Set
    End Property

    Private Sub ChangeRecordType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_Camera IsNot Nothing Then
            txtCameraName.Text = m_Camera.CameraName
            ' Any mode other than AlwaysOn or MotionOnly is shown as Off.
            If m_Camera.RecordingType = [LIB].VITypes.RecordingType.AlwaysOn Then
                rdoAlways.Checked = True
            ElseIf m_Camera.RecordingType = [LIB].VITypes.RecordingType.MotionOnly Then
                rdoMotion.Checked = True
            Else
                rdoOff.Checked = True
            End If
        End If
    End Sub

    Private Sub Save()

        ' With no camera, only the error is shown and DialogResult is left unchanged, yet
        ' btnOk_Click still closes the form.
        If m_Camera Is Nothing Then
            UI.MessageBoxVI.ShowIt(My.Resources.Resources.ErrorNoCameraSelected3, My.Resources.OEMManagement.MonitorStation(), MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If rdoAlways.Checked Then
                m_Camera.RecordingType = [LIB].VITypes.RecordingType.AlwaysOn
            ElseIf rdoMotion.Checked Then
                m_Camera.RecordingType = [LIB].VITypes.RecordingType.MotionOnly
            Else
                m_Camera.RecordingType = [LIB].VITypes.RecordingType.Disabled
            End If
            ' The server is sent the camera first, and only then is the local status updated with
            ' the same RecordingType.
            UI.CommandChannelCommands.SaveCameraToSystem(m_Camera, m_lsi)
            ' LSI must be set whenever a camera is present, because its Server ID is read here.
            UI.DataStreamingControl.CameraStatus.SetRecordType(m_Camera.CameraID, Me.LSI.Server.UniqueServerID, m_Camera.RecordingType)
            DialogResult = DialogResult.OK

        End If

    End Sub


    ''' <summary>
    ''' Closing runs whether or not Save succeeded.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Save()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
