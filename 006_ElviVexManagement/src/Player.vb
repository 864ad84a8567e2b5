' Drives a group of video windows, each a VideoFile kept in a 1-based Collection in the order
' AddWindow added them. Most commands take a WindowNumber where 0 means every window. m_state
' records Playing or Paused, and Pause uses it to toggle between the two. When exactly one window
' is open and its file has a matching .wav, Play opens that audio and stretches the video speed to
' the audio's length; seek and fast-forward commands stop that audio. With EnableTimeTracking on,
' the first window and its .inx index file let CurrentAbsoluteTime turn the playback position into
' a wall-clock time; Close clears that tracking state.
Imports ElviVex.Management.Org.Mentalis.Multimedia
Public Class Player
    ''' <summary>
    ''' Speeds use a scale where 1000 is normal rate; AdjustedVideoSpeed uses the same scale.
    ''' </summary>
    Private Const DEFAULT_PLAY_SPEED As Integer = 1000 'x1
    ''' <summary>
    ''' The window number used by every member is the index into this Collection, starting at 1.
    ''' </summary>
    Private m_VideoWindows As New Collection
    Private m_state As Integer
    Private m_PlaybackSpeed As Integer = DEFAULT_PLAY_SPEED
    Private m_Length As Integer = 0
    Private m_AudioFile As SoundFile
    Private m_CurrentVideoFile As VideoFile 'Fix 7/25/2008
    Private m_VIAVIFile As VIAVIIndexFile
    ''' <summary>
    ''' This must be True before the first AddWindow call, because only that call loads the index
    ''' file and records the tracked video.
    ''' </summary>
    Public EnableTimeTracking As Boolean = False
    ''' <summary>
    ''' The cached frame and millisecond lengths use 0 to mean not read yet and -1 to mean a lookup
    ''' failed. After a failure, lookups stay disabled until EndVideoFile resets them.
    ''' </summary>
    Private m_CurrentFrameLength As Integer
    Private m_CurrentMSLength As Integer
    Private m_CurrentPosition As Integer
    Private m_CurrentTimeFormat As String

    Public Property PlaybackSpeed() As Integer
        Get
            Return m_PlaybackSpeed
        End Get
        Set(ByVal value As Integer)
            m_PlaybackSpeed = value
        End Set
    End Property
    Public Property State() As Integer
        Get
            Return m_state
        End Get
        Set(ByVal value As Integer)
            m_state = value
        End Set
    End Property
    Public Property VideoWindows() As Collection
        Get
            Return m_VideoWindows
        End Get
        Set(ByVal value As Collection)
            m_VideoWindows = value
        End Set
    End Property
    Public Enum PlayState As Short
        Stopped = 0
        Playing = 1
        Paused = 2
        Rewind = 3
    End Enum

    ''' <summary>
    ''' Gives the fraction of the window played, computed in milliseconds. For example, position
    ''' 30000 of length 120000 gives 0.25. A stopped window counts as finished (1.0), and a window
    ''' number of 0 or above Count gives 0. Reading this sets the window's TimeFormat to ms.
    ''' </summary>
    Default Public ReadOnly Property RelativePosition(ByVal WindowNumber As Short) As Single
        Get
            If m_VideoWindows.Count >= WindowNumber And Not WindowNumber = 0 Then
                Dim v As VideoFile = CType(VideoWindows.Item(WindowNumber), VideoFile)
                If v.Status = StatusInfo.Stopped Then
                    Return 1.0
                Else
                    v.TimeFormat = "ms"
                    Return CSng(v.Position) / CSng(v.Length)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Reports the length in milliseconds and leaves the window's TimeFormat at ms.
    ''' </summary>
    Public ReadOnly Property Length(ByVal WindowNumber As Short) As Integer
        Get
            If m_VideoWindows.Count >= WindowNumber And Not WindowNumber = 0 Then
                Dim v As VideoFile = CType(VideoWindows.Item(WindowNumber), VideoFile)
                v.TimeFormat = "ms"
                Return v.Length
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The Finally block runs after the Return value is taken, so the window goes back to ms and
    ''' later ms-based reads are unaffected. A failure while reading the frame gives 0.
    ''' </summary>
    Public ReadOnly Property FramePosition(ByVal WindowNumber As Short) As Integer
        Get
            Dim v As VideoFile
            If m_VideoWindows.Count >= WindowNumber And Not WindowNumber = 0 Then
                v = CType(VideoWindows.Item(WindowNumber), VideoFile)
                Try
                    v.TimeFormat = "frames"
                    Return v.Position
                Catch ex As Exception
                    Return 0
                Finally
                    v.TimeFormat = "ms"
                End Try
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Any error reading the file name gives an empty string rather than an exception.
    ''' </summary>
    Public ReadOnly Property CurrentFileName(ByVal WindowNumber As Short) As String
        Get
            Dim s As String
            If m_VideoWindows.Count >= WindowNumber And Not WindowNumber = 0 Then
                Try
                    Dim v As VideoFile = CType(VideoWindows.Item(WindowNumber), VideoFile)
                    s = v.FullFileName
                Catch ex As Exception
                    s = String.Empty
                End Try
            Else
                Return String.Empty
            End If
            Return s
        End Get
    End Property

    ''' <summary>
    ''' Unlike FramePosition, this leaves the window's TimeFormat at frames, so a later Position
    ''' read on that window is in frames.
    ''' </summary>
    Public ReadOnly Property Frames(ByVal WindowNumber As Short)
        Get
            If m_VideoWindows.Count >= WindowNumber And Not WindowNumber = 0 Then
                Dim v As VideoFile = CType(VideoWindows.Item(WindowNumber), VideoFile)
                v.TimeFormat = "frames"
                Return v.Length
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Only the first window added while tracking is on is tracked. The index path swaps the last
    ''' three characters for inx, so C:\rec\cam1.avi becomes C:\rec\cam1.inx. Any error clears both
    ''' tracking references, and CurrentAbsoluteTime then returns False.
    ''' </summary>
    Public Sub AddWindow(ByVal f As String)
        Dim v As New VideoFile(f)
        m_VideoWindows.Add(v)
        If m_VideoWindows.Count = 1 AndAlso EnableTimeTracking Then
            Try
                If LCase(Right(f, 4)) = ".avi" Then
                    ' Only VIAVI has an Index File
                    Dim strIndexFile As String = f.Substring(0, Len(f) - 3) & "inx"
                    If IO.File.Exists(strIndexFile) Then
                        m_VIAVIFile = New VIAVIIndexFile(strIndexFile)
                    End If
                End If
                m_CurrentVideoFile = v
            Catch ex As Exception
                m_VIAVIFile = Nothing
                m_CurrentVideoFile = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' A speed of 0 means the default of 1000. The loop walks every window in the collection, so
    ''' the computed start and end window do not narrow it. The stored speed and state are updated
    ''' afterward.
    ''' </summary>
    Public Sub FastForward(ByVal Speed As Integer, Optional ByVal WindowNumber As Short = 0)
        StopPlayAudio()
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If

        Speed = CInt(IIf(Speed = 0, DEFAULT_PLAY_SPEED, Speed))
        Dim o As Object
        Dim v As VideoFile
        For Each o In VideoWindows
            v = CType(o, VideoFile)
            ' Each window is paused while its speed changes and then resumed, so it continues from
            ' where it was at the new rate.
            v.Paused = True
            v.PlaybackSpeed = Speed
            v.Paused = False
        Next
        m_PlaybackSpeed = Speed
        m_state = PlayState.Playing
        o = Nothing
        v = Nothing
    End Sub
    Public Sub Enlarge(ByVal WindowNumber As Short)

    End Sub
    ''' <summary>
    ''' Steps the given window (every window for 0) back msecs milliseconds from its current position, stopping at 0, and
    ''' restarts playback there. For example, 700 ms with the default 1000 restarts at 0.
    ''' </summary>
    Public Sub Rewind(Optional ByVal WindowNumber As Short = 0, Optional ByVal msecs As Short = 1000)
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If

        For i As Short = startWin To endwin
            Dim v As VideoFile = CType(VideoWindows.Item(i), VideoFile)
            ' Pausing before reading the position and switching to ms keeps the subtraction in the
            ' same units as msecs. Rewind leaves m_state and any audio untouched.
            v.Paused = True
            v.TimeFormat = "ms"
            Dim n As Integer = v.Position
            n = CInt(IIf(n >= msecs, n - msecs, 0))
            v.Paused = False
            v.Play(n)
        Next
    End Sub
    ''' <summary>
    ''' Seeks without playing. A position above 0 is an absolute target, and 0 means start from the
    ''' current position; interval is then added. The result is clamped to [0, Length]. For example,
    ''' with Length 5000, current position 4800 and interval 500, the sum 5300 becomes 5000.
    ''' Reaching 0 therefore needs a negative interval, not position 0.
    ''' </summary>
    Public Sub Move(Optional ByVal WindowNumber As Short = 0, Optional ByVal TimeFormat As String = "ms", Optional ByVal position As Long = 0, Optional ByVal interval As Short = 0)
        StopPlayAudio()
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If

        For i As Short = startWin To endwin
            Dim v As VideoFile = CType(VideoWindows.Item(i), VideoFile)
            v.TimeFormat = TimeFormat
            Dim n As Integer
            If position > 0 Then
                n = position
            Else
                n = v.Position
            End If
            n += interval
            If n > v.Length Then
                n = v.Length
            ElseIf n < 0 Then
                n = 0
            End If
            v.Position = n
        Next
        ' State becomes Paused even when only one window moved; Pause relies on this to resume.
        m_state = PlayState.Paused
    End Sub
    'TimeFormat can be ms, frames
    ' Interval in ms or frames depending on the TimeFormat
    Public Sub MoveAndSeek(Optional ByVal WindowNumber As Short = 0, Optional ByVal TimeFormat As String = "ms", Optional ByVal position As Long = 0, Optional ByVal interval As Short = 0, Optional ByVal intervalS As Short = 0)
        ' Works like Move, but if the window's position reads the same after the seek as before
        ' it, it keeps stepping by intervalS. Stepping stops when the position changes or the
        ' target leaves [0, Length]. For example, in frames at 100 with interval 1, if Position
        ' still reads 100, intervalS 1 tries 102, then 103, and so on.
        StopPlayAudio()
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If

        For i As Short = startWin To endwin
            Dim v As VideoFile = CType(VideoWindows.Item(i), VideoFile)
            v.TimeFormat = TimeFormat
            Dim n As Integer
            Dim lastPosition As Integer
            If position > 0 Then
                n = position
            Else
                n = v.Position
            End If
            lastPosition = n
            n += interval
            If n > v.Length Then
                n = v.Length
            ElseIf n < 0 Then
                n = 0
            End If
            v.Position = n
            ' lastPosition is the value before the interval was added, so this compares the old
            ' position with what the window actually reports after the seek.
            If lastPosition = v.Position Then
                Dim bContinue As Boolean = intervalS <> 0
                ' With intervalS 0, the retry loop is skipped entirely.
                While bContinue And lastPosition = v.Position
                    n = n + intervalS
                    If n >= 0 And n <= v.Length Then
                        v.Position = n
                    Else
                        bContinue = False
                    End If
                End While
            End If
        Next
        m_state = PlayState.Paused
    End Sub

    ''' <summary>
    ''' Acts on window 1 only, in frames or in milliseconds as bFrames selects. A start beyond the
    ''' total becomes 0, and the end is clamped to the total. For example, with total 500, start 600
    ''' and end 700, playback starts at 0 with a span of 500. Errors from the play call are
    ''' swallowed, and state becomes Playing regardless.
    ''' </summary>
    Public Sub PlayFromFrame(ByVal startFrame As Long, ByVal EndFrame As Long, Optional ByVal iPlaySpeed As Integer = 1000, Optional ByVal bFrames As Boolean = True)
        If VideoWindows.Count < 1 Then Exit Sub
        Dim totalFrames As Integer
        Dim StartCountFrom As Long
        Dim v As VideoFile = CType(VideoWindows.Item(1), VideoFile)
        v.Paused = True
        If bFrames Then
            v.TimeFormat = "frames"
        Else
            v.TimeFormat = "ms"
        End If
        totalFrames = v.Length
        v.Paused = False
        StartCountFrom = IIf(startFrame > totalFrames, 0, startFrame)
        Try
            If EndFrame > totalFrames Then
                EndFrame = totalFrames
            End If
            v.PlaybackSpeed = iPlaySpeed
            If EndFrame > StartCountFrom Then
                v.Play(StartCountFrom, EndFrame - StartCountFrom)
            Else
                v.Play(StartCountFrom)
            End If
        Catch ex As Exception

        End Try
        m_state = PlayState.Playing
        v = Nothing
    End Sub
    ''' <summary>
    ''' Opens companion audio only with exactly one window at normal speed, and only when the name
    ''' contains a.avi past its first character. The same path with a.wav is used, matched
    ''' case-insensitively, so C:\rec\cam1a.avi looks for C:\rec\cam1a.wav. Dir returns an empty
    ''' string when that file is missing. Any earlier audio is closed first.
    ''' </summary>
    Public Sub Play(Optional ByVal WindowNumber As Short = 0, Optional ByVal iPlaySpeed As Integer = 1000)
        If Not m_AudioFile Is Nothing Then CloseAudioFile()
        Dim v As VideoFile
        If VideoWindows.Count = 1 Then
            Dim s As String = CType(VideoWindows.Item(1), VideoFile).FullFileName
            If LCase(s).IndexOf("a.avi") > 0 And iPlaySpeed = DEFAULT_PLAY_SPEED Then
                s = Replace(s, "a.avi", "a.wav", 1, -1, CompareMethod.Text)
                If Dir(s) <> "" Then
                    Try
                        m_AudioFile = New SoundFile(s)
                    Catch ex As Exception
                        m_AudioFile = Nothing
                    End Try
                End If
            End If
        End If
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If

        For i As Short = startWin To endwin
            v = CType(VideoWindows.Item(i), VideoFile)
            v.Paused = True
            v.TimeFormat = "ms"
            ' m_Length is taken from window 1 only, and only when the loop includes it.
            If i = 1 Then m_Length = v.Length
            v.Paused = False
            ' With audio, the video speed is set so the video spans the same time as the audio.
            ' The audio is started just before the video.
            If VideoWindows.Count = 1 And Not m_AudioFile Is Nothing Then
                Try
                    v.PlaybackSpeed = AdjustedVideoSpeed(v, m_AudioFile)
                    m_AudioFile.Play()
                    v.Play()
                Catch ex As Exception
                    Throw ex
                End Try
            Else
                Try
                    ' Speeds at or below the default are not applied, so a window keeps whatever
                    ' speed it already had.
                    If iPlaySpeed > DEFAULT_PLAY_SPEED Then
                        v.PlaybackSpeed = iPlaySpeed
                    End If
                    v.Play()
                Catch ex As Exception
                    Throw ex
                End Try
            End If
        Next
        m_state = PlayState.Playing
        v = Nothing
    End Sub
    ''' <summary>
    ''' Removing item 1 shifts the remaining windows down. The loop bound is fixed at the starting
    ''' Count, so every window is stopped, disposed and removed. Tracking and audio are then cleared
    ''' as well.
    ''' </summary>
    Public Sub Close()
        EndVideoFile()
        For i As Short = 1 To VideoWindows.Count
            Dim v As VideoFile = CType(VideoWindows.Item(1), VideoFile)
            v.StopPlay()
            v.Dispose()
            v = Nothing
            VideoWindows.Remove(1)
        Next
        CloseAudioFile()
    End Sub
    ''' <summary>
    ''' Its parameters do not narrow anything: every window is closed and removed, so AddWindow must
    ''' be called again before the next Play.
    ''' </summary>
    Public Sub StopPlay(Optional ByVal WindowNumber As Short = 0, Optional ByVal doDragDrop As Boolean = False)
        Close()
        m_state = PlayState.Stopped
        m_PlaybackSpeed = DEFAULT_PLAY_SPEED
    End Sub
    Public Sub RestoreDefaultSpeed()
        m_PlaybackSpeed = DEFAULT_PLAY_SPEED
    End Sub
    ''' <summary>
    ''' Toggles playback. From Playing it calls Move, which stops audio and holds the current frame.
    ''' From Paused it resumes each window from its current millisecond position. From Stopped it
    ''' does nothing.
    ''' </summary>
    Public Sub Pause(Optional ByVal WindowNumber As Short = 0)
        Dim startWin, endwin As Short
        If WindowNumber = 0 Then
            startWin = 1
            endwin = VideoWindows.Count
        Else
            startWin = WindowNumber
            endwin = WindowNumber
        End If
        Dim v As VideoFile
        If m_state = PlayState.Playing Then
            ' With only the window number given, Move uses position 0 and interval 0, so each
            ' window is re-seeked to where it already is.
            Move(WindowNumber)
        ElseIf m_state = PlayState.Paused Then
            For i As Short = startWin To endwin
                v = CType(VideoWindows.Item(i), VideoFile)
                v.TimeFormat = "ms"
                Dim n As Integer = v.Position
                ' Audio resync applies only to a single window that has audio. Otherwise the speed
                ' goes back to the default.
                If VideoWindows.Count > 1 Or m_AudioFile Is Nothing Then
                    v.PlaybackSpeed = DEFAULT_PLAY_SPEED 'reset to the default playback speed
                    v.Play(n)
                Else
                    v.PlaybackSpeed = AdjustedVideoSpeed(v, m_AudioFile)
                    ' Moves the audio to the same fraction of its length as the video before the
                    ' video restarts.
                    AdjustedAudioPosition(v, m_AudioFile)
                    v.Play(n)
                End If
            Next
            m_state = PlayState.Playing
        End If
        v = Nothing
    End Sub
    ''' <summary>
    ''' Stops the audio but keeps it open, so Pause can resync and restart it. Errors are ignored.
    ''' </summary>
    Private Sub StopPlayAudio()
        If m_AudioFile Is Nothing Then Exit Sub
        Try
            If m_AudioFile.Status = StatusInfo.Playing Then
                m_AudioFile.StopPlay()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' If Status, StopPlay or Dispose throws, the error is swallowed and m_AudioFile is left set.
    ''' </summary>
    Private Sub CloseAudioFile()
        If Not m_AudioFile Is Nothing Then
            Try
                If m_AudioFile.Status = StatusInfo.Playing Then
                    m_AudioFile.StopPlay()
                End If
                m_AudioFile.Dispose()
                m_AudioFile = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' The speed is the video length over the audio length, times 1000, each in that object's
    ''' current time format. Play switches the video to ms just before calling this. For example,
    ''' 60000 ms of video and 50000 of audio give 1200.
    ''' </summary>
    Private Function AdjustedVideoSpeed(ByVal v As VideoFile, ByVal a As SoundFile) As Integer
        If Not a Is Nothing And Not v Is Nothing Then
            Return CInt(1000 * (CDbl(v.Length) / CDbl(a.Length)))
        Else
            Return DEFAULT_PLAY_SPEED
        End If
    End Function
    ''' <summary>
    ''' Maps the video's playback fraction onto the audio. For example, video at 30000 of 60000 with
    ''' audio length 50000 puts the audio at 25000. Errors are ignored.
    ''' </summary>
    Private Sub AdjustedAudioPosition(ByVal v As VideoFile, ByRef a As SoundFile)
        If Not a Is Nothing And Not v Is Nothing Then
            Try
                a.Position = CInt(v.Position / v.Length * a.Length)
                a.Play(a.Position)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Does nothing while tracking is off, so references set while it was on stay in place if the
    ''' flag is later cleared.
    ''' </summary>
    Private Sub EndVideoFile()
        If EnableTimeTracking = False Then Exit Sub
        m_CurrentVideoFile = Nothing
        m_CurrentMSLength = 0
        m_CurrentFrameLength = 0
        m_VIAVIFile = Nothing
    End Sub

    ''' <summary>
    ''' Sets dt and returns True only when the index file yields a time. The frame and millisecond
    ''' lengths are read once and cached. Millisecond positions are scaled to a frame number; for
    ''' example, 250 frames, length 10000 ms and position 4000 give 249 × 0.4 = 99.6, stored as 100.
    ''' </summary>
    Public Function CurrentAbsoluteTime(ByRef dt As Date) As Boolean
        If EnableTimeTracking = False Then Return False
        If m_CurrentVideoFile Is Nothing Then Return False
        If m_VIAVIFile Is Nothing Then Return False
        If m_CurrentMSLength < 0 Or m_CurrentFrameLength < 0 Then Return False
        Try
            If m_CurrentMSLength = 0 Or m_CurrentFrameLength = 0 Then
                ' The length refresh ends with the format at ms, so the ms branch below is the
                ' usual one. The frames branch applies when other code, such as Frames, has since
                ' left the format at frames.
                m_CurrentVideoFile.TimeFormat = "frames"
                m_CurrentFrameLength = m_CurrentVideoFile.Length
                m_CurrentVideoFile.TimeFormat = "ms"
                m_CurrentMSLength = m_CurrentVideoFile.Length
            End If
            m_CurrentPosition = m_CurrentVideoFile.Position
            m_CurrentTimeFormat = m_CurrentVideoFile.TimeFormat
            If m_CurrentTimeFormat = "frames" Then
                ' No adjustment in position needed.
            ElseIf m_CurrentTimeFormat = "ms" Then
                ' Need to convert millseconds to frame number.
                m_CurrentPosition = (m_CurrentFrameLength - 1) * (m_CurrentPosition / m_CurrentMSLength)
            Else
                ' Any other time format cannot be mapped to a frame, so no time is returned.
                Return False
            End If
            dt = m_VIAVIFile.GetFrameTime(m_CurrentPosition)
            Return True
        Catch ex As Exception
            ' Marking both lengths -1 makes every later call return False at the guard above,
            ' until EndVideoFile resets them.
            m_CurrentMSLength = -1
            m_CurrentFrameLength = -1
        End Try
        Return False
    End Function

End Class
