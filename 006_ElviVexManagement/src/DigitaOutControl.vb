''' <summary>
''' Turns a trigger with a duration into a pair of actions. SetStatus(2, duration) arms it and
''' pushes NextTriggerTime out. Polling HaveAction then reports one change with bStatus True, and
''' later one change with bStatus False once NextTriggerTime has passed. m_Status runs 0 idle, 2
''' armed, 1 active. The two small classes below only carry values that DigitaIn fills.
''' </summary>
Public Class DigitaOutControl
    Public m_Status As Integer
    Public NextTriggerTime As DateTime

    Public Sub SetStatus(ByVal lStatus As Integer, ByVal lDuration As Integer)
        If lStatus = 2 Then
            If m_Status = 0 Then
                m_Status = 2
            End If
            ' The off time only ever moves later: SetStatus(2,5) at t and again at t+3 leaves it
            ' at t+8.
            If DateTime.Now.AddSeconds(lDuration) > NextTriggerTime Then
                NextTriggerTime = DateTime.Now.AddSeconds(lDuration)
            End If
        End If
    End Sub
    Public Sub Reset()
        m_Status = 0
        ' The time is set a day in the past, so any later duration compares greater.
        NextTriggerTime = DateTime.Now.AddDays(-1)
    End Sub


    Public Function HaveAction(ByRef bStatus As Boolean) As Boolean
        If m_Status = 0 Then
            bStatus = False
            Return False
        ElseIf m_Status = 2 Then
            bStatus = True
            m_Status = 1
            Return True
        ElseIf m_Status = 1 Then
            If DateTime.Now > NextTriggerTime Then
                bStatus = False
                m_Status = 0
                NextTriggerTime = DateTime.Now.AddDays(-1)
                Return True
            Else
                bStatus = True
                Return False
            End If
        End If
        bStatus = False
        Return False

    End Function


    Public Sub New()
        Reset()
    End Sub


End Class

Public Class DigitalInOutControl
    Public DONumber, ServerID, DOID, Duration As Integer

    Public Sub New()

    End Sub
End Class
Public Class DigitalCameraInControl
    Public CameraNumber, CameraID, ServerID, Duration As Integer
    Public Sub New()

    End Sub

End Class
