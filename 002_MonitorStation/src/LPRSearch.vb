''' <summary>
''' Holds a start and end time for a search, shown in two labels, and briefly highlights whichever
''' bound was just changed. On load it sets control images, sets the window height and shows default
''' times. CreateClipEvent replaces either bound from a clip command, bolds its label and arms the
''' shared m_iTilUnBold countdown. tmrUI then returns the labels to regular weight. The back control
''' shows the options panel again.
''' </summary>
Public Class LPRSearch
    Private m_iNumberOfRecords As Integer = 100
    Private m_dtStartTime As DateTime
    Private m_dtEndTime As DateTime
    Private m_bLoaded As Boolean = False
    Private m_StartSize As Integer = 206
    Private m_EndSize As Integer = 544
    ''' <summary>
    ''' Ticks left before tmrUI returns both time labels to regular weight; zero means no countdown
    ''' is running.
    ''' </summary>
    Private m_iTilUnBold As Integer = 0

    Private Sub LPRSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.btnGo.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.eImageID.GO)
        Me.Height = m_StartSize
        ' Both fields still hold the default DateTime (midnight), so adding 480 and 1020 minutes
        ' gives default bounds of 8:00 and 17:00.
        m_dtStartTime = m_dtStartTime.AddMinutes(480)
        m_dtEndTime = m_dtEndTime.AddMinutes(1020)
        lblStart.Text = m_dtStartTime.ToShortTimeString
        lblEnd.Text = m_dtEndTime.ToShortTimeString

        Me.picClose.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.eImageID.CLOSE_ICON)
        Me.picMinimize.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.eImageID.MINIMIZE)
        Me.picOpen.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.eImageID.OPEN)
        Me.picBack.BackgroundImage = Elvivex.RES.ImageManagement.GetImage(Elvivex.RES.ImageManagement.eImageID.BACK)
    End Sub

    Public Sub CreateClipEvent(ByVal Command As Elvivex.UI.CreateAClipCommand)
        Select Case Command.Command
            Case Elvivex.UI.CreateAClipCommand.CommandType.End_Clip
                ' Command types other than these two fall through the Select and change nothing.
                m_dtEndTime = CDate(Command.CommandObject)
                lblEnd.Font = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
                lblEnd.Text = CDate(Command.CommandObject).ToShortDateString & " - " & CDate(Command.CommandObject).ToLongTimeString
                ' Setting 3 restarts the countdown, so a second command arriving before it ends
                ' keeps the labels bold for three more ticks.
                m_iTilUnBold = 3
            Case Elvivex.UI.CreateAClipCommand.CommandType.Start_Clip
                m_dtStartTime = CDate(Command.CommandObject)
                lblStart.Font = New System.Drawing.Font("Arial", 12, FontStyle.Bold)
                lblStart.Text = CDate(Command.CommandObject).ToShortDateString & " - " & CDate(Command.CommandObject).ToLongTimeString
                m_iTilUnBold = 3
        End Select
    End Sub

    ''' <summary>
    ''' Bound to both the back icon and its label, so either click returns to the options panel.
    ''' </summary>
    Private Sub picBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBack.Click, lblBack.Click
        Me.pnlOptions.Visible = True
        Me.picBack.Visible = False
        Me.lblBack.Visible = False
        Me.lblTitle.Left = 16
    End Sub
    
    Private Sub tmrUI_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUI.Tick
        ' A count of 3 is lowered on the first two ticks; both labels return to regular weight
        ' on the third tick.
        If m_iTilUnBold > 0 Then
            If m_iTilUnBold > 1 Then
                m_iTilUnBold -= 1
            Else
                lblStart.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
                lblEnd.Font = New System.Drawing.Font("Arial", 12, FontStyle.Regular)
                m_iTilUnBold = 0
            End If
        End If
    End Sub
End Class
