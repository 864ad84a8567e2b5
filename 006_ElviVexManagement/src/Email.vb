Imports System.Web.Mail
Imports System.Web


''' <summary>
''' Static helpers that build and send mail through System.Web.Mail. Each one sets the shared
''' SmtpMail.SmtpServer property just before calling Send, so the server passed to the latest call
''' is the one that Send uses.
''' </summary>
Public Class Email
    ''' <summary>
    ''' Sends a plain-text message and reports success as a Boolean. It returns True only when Send
    ''' finishes without throwing. Any exception, whether from building the message, from a bad
    ''' server or from the SMTP exchange, is swallowed and turns into False.
    ''' </summary>
    Public Shared Function SendEmail(ByVal strTo As String, ByVal strFrom As String, ByVal strSubject As String, ByVal strSmtpServer As String, Optional ByVal strUserName As String = "", Optional ByVal StrPassword As String = "", Optional ByVal StrBody As String = "") As Boolean
        Dim objMessage As MailMessage
        Try
            objMessage = New MailMessage()
            objMessage.To = strTo
            objMessage.From = strFrom
            objMessage.Subject = strSubject
            objMessage.BodyFormat = MailFormat.Text
            objMessage.Body = StrBody
            ' Credentials are attached only when both the user name and the password are
            ' non-empty. If only one is given, the message goes out unauthenticated. Len of
            ' Nothing is 0, so omitted or Nothing arguments take the same path.
            If Len(strUserName) > 0 And Len(StrPassword) > 0 Then
                ' These are CDO configuration fields on the message. Setting the authenticate
                ' field to 1 selects basic authentication with the user name and password set on
                ' the next two lines.
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = strUserName
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = StrPassword
            End If

            ' The server has to be assigned before Send, because Send reads this shared property
            ' rather than anything stored on the message.
            SmtpMail.SmtpServer = strSmtpServer
            SmtpMail.Send(objMessage)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Works the same as SendEmail, except that the body is a required argument. The server is
    ''' assigned before the credential fields here, which makes no difference because those fields
    ''' live on the message. Failures are swallowed and returned as False.
    ''' </summary>
    Public Shared Function SendLostCameraAlert(ByVal strTo As String, ByVal strFrom As String, ByVal strSubject As String, ByVal strSmtpServer As String, ByVal strBody As String, Optional ByVal strUserName As String = "", Optional ByVal StrPassword As String = "") As Boolean
        Dim objMessage As MailMessage
        Try
            objMessage = New MailMessage()
            objMessage.To = strTo
            objMessage.From = strFrom
            objMessage.Subject = strSubject
            objMessage.BodyFormat = MailFormat.Text
            objMessage.Body = strBody


            SmtpMail.SmtpServer = strSmtpServer
            If Len(strUserName) > 0 And Len(StrPassword) > 0 Then
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = strUserName
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = StrPassword
            End If
            SmtpMail.Send(objMessage)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Asks the GetNewMotion stored procedure for motion events since startTime and turns each row
    ''' into a table row (HTML) or a fixed-width line (Text). It then adds a header with the server
    ''' name and today's date and sends the result. It returns True both when a mail is sent and
    ''' when no rows came back. It returns False when the reader is Nothing, when reading throws, or
    ''' when sending fails.
    ''' </summary>
    Public Shared Function SendMotionEmail(ByVal strTo As String, ByVal strFrom As String, ByVal strSubject As String, ByVal strSmtpServer As String, ByVal ServerID As Integer, ByVal CamList As String, ByVal startTime As Date, Optional ByVal strUserName As String = "", Optional ByVal StrPassword As String = "", Optional ByVal EmailFormat As Integer = MailFormat.Html, Optional ByVal HyperLink As Integer = 0) As Boolean
        Dim objMessage As MailMessage
        Dim StrBody As String, strServerName As String = ""
        Dim strCMDText As String, d As System.Data.SqlClient.SqlDataReader
        Dim IPAddress As String
        Try
            ' The command text is built by concatenation. Single quotes in CamList are doubled, so
            ' a value like "a'b" becomes 'a''b' inside the literal. The time is fixed to the
            ' MM/dd/yyyy HH:mm:ss pattern, and VIPublic.IPServerOffset is appended as the fourth
            ' argument.
            strCMDText = "GetNewMotion " & ServerID & ",'" & Replace(CamList, "'", "''") & "','" & startTime.ToString("MM/dd/yyyy HH:mm:ss") & "'," & VIPublic.IPServerOffset
            Try
                d = ElviVex.Management.DB.VIExecuteReader(strCMDText, "")
                If Not d Is Nothing Then
                    Do While d.Read
                        ' The link host is the first address that resolves for the local host
                        ' name. It is looked up again for every row.
                        IPAddress = System.Net.Dns.Resolve(System.Net.Dns.GetHostName).AddressList(0).ToString()
                        ' Only the Html and Text values add anything to the body. Any other
                        ' EmailFormat leaves StrBody empty, so the method returns True without
                        ' sending.
                        Select Case EmailFormat
                            Case MailFormat.Html
                                ' The row stays open after the camera name cell. The branch below
                                ' either adds a link cell and closes the row, or closes it
                                ' directly.
                                StrBody = StrBody & "<tr><td>" & Format(d("StartTime"), "HH:mm:ss") & "</td><td>" & d("Duration") & "</td><td>" & _
                                        d("Frame") & "</td><td>" & d("CameraName")
                                If HyperLink > 0 Then
                                    ' The link is the str1 column, then the URL-encoded FileName,
                                    ' then the str2 column, under the /elvivex/ path on the
                                    ' resolved address.
                                    StrBody &= "</td><td><A href='http://" & IPAddress & "/elvivex/" & d("str1") & HttpUtility.UrlEncode(d("FileName")) & d("str2") & "'>View Video</A></td></tr>"
                                Else
                                    StrBody &= "</td></tr>"
                                End If
                            Case MailFormat.Text
                                ' The column widths 11, 9, 6 and 20 must match the header widths
                                ' added after the loop, or the text columns will not line up.
                                StrBody = StrBody & VI.SpaceString(Format(d("StartTime"), "HH:mm:ss"), 11) & _
                                        VI.SpaceString(d("Duration"), 9) & _
                                        VI.SpaceString(d("Frame"), 6) & VI.SpaceString(d("CameraName"), 20)
                                If HyperLink > 0 Then
                                    StrBody &= "http://" & IPAddress & "/elvivex/" & d("str1") & HttpUtility.UrlEncode(d("FileName")) & d("str2")
                                End If
                                StrBody &= vbCrLf
                        End Select
                        ' The server name comes from the first row only. Later rows are assumed to
                        ' name the same server.
                        If strServerName = "" Then strServerName = d("ServerName")
                    Loop
                    d.Close()
                    d = Nothing
                Else
                    ' No reader means the query failed, so the motion is not known.
                    Return False
                End If
            Catch ex As Exception
                ' A failure while reading returns False before any mail is built, so a partial
                ' result is never sent.
                Return False
            End Try

            ' No new motion: nothing to send.
            If Len(StrBody) = 0 Then Return True

            ' The header is built in reverse order by prepending. The table or column header goes
            ' on first, then the date, then the server line, so the server line ends up at the
            ' very top.
            Select Case EmailFormat
                Case MailFormat.Html
                    If HyperLink > 0 Then
                        StrBody = "<table border='0' cellspacing='5'><tr><th>StartTime</th><th>Duration</th><th>Frame</th><th>Camera Name</th><th>Video Link</th></tr>" & StrBody & "</table>"
                    Else
                        StrBody = "<table border='0' cellspacing='5'><tr><th>StartTime</th><th>Duration</th><th>Frame</th><th>Camera Name</th></tr>" & StrBody & "</table>"
                    End If

                    ' The date printed is the time of sending, not startTime.
                    StrBody = Date.Now.ToString("dddd, MMM d yyyy") & "<br><br>" & StrBody
                    StrBody = "Video Server: " & strServerName & "<br>" & StrBody
                Case MailFormat.Text
                    If HyperLink > 0 Then
                        StrBody = VI.SpaceString("StartTime", 11) & VI.SpaceString("Duration", 9) & VI.SpaceString("Frame", 6) & VI.SpaceString("Camera Name", 20) & VI.SpaceString("Video Link", 30) & vbCrLf & vbCrLf & StrBody
                    Else
                        StrBody = VI.SpaceString("StartTime", 11) & VI.SpaceString("Duration", 9) & VI.SpaceString("Frame", 6) & VI.SpaceString("Camera Name", 20) & vbCrLf & vbCrLf & StrBody
                    End If
                    StrBody = Date.Now.ToString("dddd, MMM d yyyy") & vbCrLf & vbCrLf & StrBody
                    StrBody = "Video Server: " & strServerName & vbCrLf & StrBody
            End Select


            ' The message is created only after the body is known to be non-empty. The integer
            ' EmailFormat is converted to MailFormat for the body type.
            objMessage = New MailMessage()
            objMessage.To = strTo
            objMessage.From = strFrom
            objMessage.Subject = strSubject
            objMessage.BodyFormat = EmailFormat
            objMessage.Body = StrBody
            If Len(strUserName) > 0 And Len(StrPassword) > 0 Then
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = strUserName
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = StrPassword
            End If

            SmtpMail.SmtpServer = strSmtpServer
            SmtpMail.Send(objMessage)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' A text-only version of SendMotionEmail. It calls GetNewIPMotion without the offset argument
    ''' and adds no video links. Its return rules are otherwise the same.
    ''' </summary>
    Public Shared Function SendIPMotionEmail(ByVal strTo As String, ByVal strFrom As String, ByVal strSubject As String, ByVal strSmtpServer As String, ByVal ServerID As Integer, ByVal CamList As String, ByVal startTime As Date, Optional ByVal strUserName As String = "", Optional ByVal StrPassword As String = "") As Boolean
        Dim objMessage As MailMessage
        Dim StrBody As String, strServerName As String = ""
        Dim strCMDText As String, d As System.Data.SqlClient.SqlDataReader
        Try
            ' A missing recipient or server fails straight away, before the database is queried.
            If Len(strTo) = 0 Or Len(strSmtpServer) = 0 Then Return False
            ' This builds the same argument layout as GetNewMotion, with the same quote doubling
            ' and date pattern, but with three arguments instead of four.
            strCMDText = "GetNewIPMotion " & ServerID & ",'" & Replace(CamList, "'", "''") & "','" & startTime.ToString("MM/dd/yyyy HH:mm:ss") & "'"
            Try
                d = ElviVex.Management.DB.VIExecuteReader(strCMDText, "")
                If Not d Is Nothing Then
                    Do While d.Read
                        StrBody = StrBody & VI.SpaceString(Format(d("StartTime"), "HH:mm:ss"), 11) & _
                                VI.SpaceString(d("Duration"), 9) & _
                                VI.SpaceString(d("Frame"), 6) & VI.SpaceString(d("CameraName"), 20) & vbCrLf
                        ' As in SendMotionEmail, the first row supplies the server name shown in
                        ' the header.
                        If strServerName = "" Then strServerName = d("ServerName")
                    Loop
                    d.Close()
                    d = Nothing
                Else
                    ' No reader means the query failed, so the motion is not known.
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try

            ' No new motion: nothing to send.
            If Len(StrBody) = 0 Then Return True

            ' The header uses the same widths as the rows above. Two line breaks separate it from
            ' the data.
            StrBody = VI.SpaceString("StartTime", 11) & VI.SpaceString("Duration", 9) & VI.SpaceString("Frame", 6) & VI.SpaceString("Camera Name", 20) & vbCrLf & vbCrLf & StrBody
            StrBody = Date.Now.ToString("dddd, MMM d yyyy") & vbCrLf & vbCrLf & StrBody
            StrBody = "Video Server: " & strServerName & vbCrLf & StrBody


            objMessage = New MailMessage()
            objMessage.To = strTo
            objMessage.From = strFrom
            objMessage.Subject = strSubject
            objMessage.BodyFormat = MailFormat.Text
            objMessage.Body = StrBody
            If Len(strUserName) > 0 And Len(StrPassword) > 0 Then
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = strUserName
                objMessage.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = StrPassword
            End If

            SmtpMail.SmtpServer = strSmtpServer
            SmtpMail.Send(objMessage)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Sends a file as a UUEncoded attachment. It returns False when the file does not exist.
    ''' Unlike the other methods, it passes exceptions on to the caller instead of returning False.
    ''' mailmsg is declared as Object, so its members are resolved late, at run time.
    ''' </summary>
    Public Shared Function SendAVIClip(ByVal strTo As String, ByVal strFrom As String, ByVal strSubject As String, ByVal strSmtpServer As String, ByVal strFileName As String, Optional ByVal strBody As String = "", Optional ByVal strUserName As String = "", Optional ByVal StrPassword As String = "", Optional ByVal EmailFormat As Integer = MailFormat.Text) As Boolean
        Dim mailmsg As Object
        Dim mailattachment As MailAttachment
        Try
            mailmsg = New MailMessage
            With mailmsg
                .To = strTo
                .From = strFrom
                .Subject = strSubject
                .Body = strBody
                .BodyFormat = EmailFormat

                ' The existence check happens before the attachment is created, so a missing file
                ' returns False instead of throwing.
                If IO.File.Exists(strFileName) Then
                    mailattachment = New MailAttachment(strFileName, MailEncoding.UUEncode)
                    .Attachments.Add(mailattachment)
                Else
                    Return False
                End If
            End With
            If Len(strUserName) > 0 And Len(StrPassword) > 0 Then
                mailmsg.Fields("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate") = 1
                mailmsg.Fields("http://schemas.microsoft.com/cdo/configuration/sendusername") = strUserName
                mailmsg.Fields("http://schemas.microsoft.com/cdo/configuration/sendpassword") = StrPassword
            End If
            ' An empty server argument leaves SmtpMail.SmtpServer at whatever value the last call
            ' set.
            If strSmtpServer <> "" Then SmtpMail.SmtpServer = strSmtpServer
            SmtpMail.Send(mailmsg)
            Return True
        Catch ex As Exception
            ' The caught exception is thrown again, so callers see send failures as exceptions
            ' rather than as a False result.
            Throw ex
        End Try
    End Function
End Class
