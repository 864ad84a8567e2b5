Imports System.Data.SqlClient
''' <summary>
''' Holds one user's row from the users table, two permission collections (one for server cameras
''' and one for IP cameras) and a GlobalVariables instance. Load or Verify fills the fields, then
''' reloads both collections and the global options. The Allow* and CheckPermission methods answer
''' questions only from that loaded state.
''' </summary>
Public Class VIUser
    Private m_UserID As Integer
    Private m_UserName As String = String.Empty
    Private m_FullName As String = String.Empty
    Private m_IsAdmin As Boolean = False
    ''' <summary>
    ''' Filled by LoadPermissions with VIPermission items, which are matched on ServerID and
    ''' CameraNumber. Each load swaps in a new Collection, so entries from a previous user never
    ''' remain.
    ''' </summary>
    Public m_Permissions As New Collection
    ''' <summary>
    ''' Filled by LoadIPPermissions. Here CameraNumber holds the row's CameraID, which the Camera
    ''' overloads compare against c.Identity.
    ''' </summary>
    Public m_IPPermissions As New Collection
    Private m_Password As String = String.Empty
    Private m_Email As String = String.Empty
    ''' <summary>
    ''' Its BypassSecurity flag makes every Allow* check return True and PermissionString return
    ''' empty. It is refreshed by LoadGlobalOptions.
    ''' </summary>
    Private m_VIGlobalVar As New GlobalVariables("")
    ''' <summary>
    ''' Saved by AutoUpdate as its integer value in the UserType column.
    ''' </summary>
    Private m_iPermissionType As Permission_types

    ''' <summary>
    ''' The values are 0 to 4 in declaration order. ValidatePermissionType's range check relies on
    ''' there being exactly five.
    ''' </summary>
    Public Enum Permission_types
        Administrator
        Manager
        Power_User
        User
        Guest
    End Enum
#Region "Properties"
    Public Property UserID() As Integer
        Get
            Return m_UserID
        End Get
        Set(ByVal Value As Integer)
            m_UserID = Value
        End Set
    End Property
    Public Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal Value As String)
            m_Email = Value
        End Set
    End Property
    Public Property Password() As String
        Get
            Password = m_Password
        End Get
        Set(ByVal Value As String)
            m_Password = Value
        End Set
    End Property
    Public Property FullName() As String
        Get
            FullName = m_FullName
        End Get
        Set(ByVal Value As String)
            m_FullName = Value
        End Set
    End Property
    Public Property UserName() As String
        Get
            UserName = m_UserName
        End Get
        Set(ByVal Value As String)
            m_UserName = Value
        End Set
    End Property
    Public Property IsAdmin() As Boolean
        Get
            Return m_IsAdmin
        End Get
        Set(ByVal Value As Boolean)
            m_IsAdmin = Value
        End Set
    End Property
    Public Property PermissionType() As Permission_types
        Get
            Return m_iPermissionType
        End Get
        Set(ByVal Value As Permission_types)
            m_iPermissionType = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Reads the first row whose name and password both match. Single quotes are doubled so they
    ''' stay inside the SQL literals, for example O'Neil becomes O''Neil. With no row or a Nothing
    ''' reader it returns False and leaves every field unchanged.
    ''' </summary>
    Public Function Verify(ByVal lUserName As String, ByVal lPassword As String, Optional ByVal strConnect As String = "") As Boolean
        Verify = False
        Dim lReader As SqlDataReader

        Dim strSQL As String = "select * from users where UserName='" & Replace(lUserName, "'", "''") & "' and Password = '" & Replace(lPassword, "'", "''") & "'"
        lReader = DB.VIExecuteReader(strSQL, strConnect)
        If Not lReader Is Nothing Then
            If lReader.Read Then
                m_UserID = nzero(lReader("UserID"))
                m_UserName = CStr(nz(lReader("UserName"), ""))
                m_FullName = CStr(nz(lReader("FullName"), ""))
                m_Password = CStr(nz(lReader("Password"), ""))
                m_Email = CStr(nz(lReader("Email"), ""))
                m_IsAdmin = CBool(nzero(lReader("IsAdmin")))
                ' The conversion of UserType to Integer can throw, for example on a null column.
                ' In that case IsAdmin alone picks Administrator or Power_User.
                Try
                    m_iPermissionType = ValidatePermissionType(lReader("UserType"), m_IsAdmin)
                Catch ex As Exception
                    If m_IsAdmin Then
                        m_iPermissionType = Permission_types.Administrator
                    Else : m_iPermissionType = Permission_types.Power_User
                    End If
                End Try
                Verify = True
            End If
            lReader.Close()
            lReader = Nothing
        End If
        ' Permissions and global options load only on success, and only after the first reader has
        ' been closed. Their order is analog permissions, then IP permissions, then global
        ' options.
        If Verify Then
            LoadPermissions(m_UserID, strConnect)
            LoadIPPermissions(m_UserID, strConnect)
            LoadGlobalOptions(strConnect)
        End If
    End Function
    ''' <summary>
    ''' Runs the same lookup as Verify but returns only the UserID, or 0 when nothing matches or the
    ''' reader is Nothing. It loads no fields, permissions or options.
    ''' </summary>
    Public Shared Function UserVerify(ByVal lUserName As String, ByVal lPassword As String, ByVal strConnect As String) As Integer
        Dim lReader As SqlDataReader
        UserVerify = 0
        Dim strSQL As String = "select * from users where UserName='" & Replace(lUserName, "'", "''") & "' and Password = '" & Replace(lPassword, "'", "''") & "'"
        lReader = DB.VIExecuteReader(strSQL, strConnect)
        If Not lReader Is Nothing Then
            If lReader.Read Then
                UserVerify = nzero(lReader("UserID"))
            End If
            lReader.Close()
            lReader = Nothing
        End If
    End Function
    ''' <summary>
    ''' Gives, for example, "admin(Site Admin)". Both parts are empty strings for a user that was
    ''' never loaded.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_UserName & "(" & m_FullName & ")"
    End Function
    ''' <summary>
    ''' m_UserID is set first, so a failed lookup still leaves the requested ID in place and returns
    ''' False. The permission type is preset from IsAdmin before the UserType column overrides it.
    ''' </summary>
    Public Function Load(ByVal lUserID As Integer, Optional ByVal connstring As String = "") As Boolean
        m_UserID = lUserID
        Load = False
        Dim lReader As SqlDataReader
        ' lUserID is an Integer, so the concatenation contributes digits only.
        Dim lSQL As String = "select * from users where userid=" & lUserID
        lReader = DB.VIExecuteReader(lSQL, connstring)
        If Not lReader Is Nothing Then
            If lReader.Read Then
                m_UserID = nzero(lReader("UserID"))
                m_UserName = CStr(nz(lReader("UserName"), ""))
                m_FullName = CStr(nz(lReader("FullName"), ""))
                m_Password = CStr(nz(lReader("Password"), ""))
                m_Email = CStr(nz(lReader("Email"), ""))
                m_IsAdmin = CBool(nzero(lReader("IsAdmin")))
                If m_IsAdmin Then
                    m_iPermissionType = Permission_types.Administrator
                Else : m_iPermissionType = Permission_types.Power_User
                End If
                ' Load is set to True before UserType is converted, so a bad UserType value cannot
                ' make the load fail.
                Load = True
                Try
                    m_iPermissionType = ValidatePermissionType(lReader("UserType"), m_IsAdmin)
                Catch ex As Exception
                    If m_IsAdmin Then
                        m_iPermissionType = Permission_types.Administrator
                    Else : m_iPermissionType = Permission_types.Power_User
                    End If
                End Try

            End If
            lReader.Close()
            lReader = Nothing
        End If
        If Load Then
            LoadPermissions(m_UserID, connstring)
            LoadIPPermissions(m_UserID, connstring)
            LoadGlobalOptions(connstring)
        End If
    End Function
    ''' <summary>
    ''' Searches only the server-camera collection and returns the first entry whose server and
    ''' camera both match, or Nothing.
    ''' </summary>
    Public Function CheckPermission(ByVal lServerID As Integer, ByVal lCameraNumber As Integer) As VIPermission
        For Each obj In m_Permissions
            Dim a As VIPermission = obj
            If a.ServerID = lServerID And a.CameraNumber = lCameraNumber Then
                Return a
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Chooses the collection from c.IsIPCamera and matches c.Identity against CameraNumber. The
    ''' first match wins and Nothing means no entry.
    ''' </summary>
    Public Function CheckPermission(ByVal c As Camera, Optional ByVal AdminOverwrite As Boolean = True) As VIPermission
        Dim oPermissions As Collection
        If c.IsIPCamera Then
            oPermissions = m_IPPermissions
        Else : oPermissions = m_Permissions
        End If
        For Each obj In oPermissions
            Dim a As VIPermission = obj
            If a.ServerID = c.ServerID And a.CameraNumber = c.Identity Then
                Return a
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' An admin passes when AdminOverwrite is True, as does anyone when the global bypass is set.
    ''' Otherwise the first matching entry's AllowViewing decides, and no entry means False. Passing
    ''' AdminOverwrite False subjects an admin to their own entries.
    ''' </summary>
    Public Function AllowViewing(ByVal lServerID As Integer, ByVal lCameraNumber As Integer, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        For Each obj In m_Permissions
            Dim a As VIPermission = obj
            If a.ServerID = lServerID And a.CameraNumber = lCameraNumber Then
                Return a.AllowViewing
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Applies the same shortcut as the ID overload, but looks up the IP collection when
    ''' c.IsIPCamera is True.
    ''' </summary>
    Public Function AllowViewing(ByVal c As Camera, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        Dim oPermissions As Collection
        If c.IsIPCamera Then
            oPermissions = m_IPPermissions
        Else : oPermissions = m_Permissions
        End If
        For Each obj In oPermissions
            Dim a As VIPermission = obj
            If a.ServerID = c.ServerID And a.CameraNumber = c.Identity Then
                Return a.AllowViewing
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Uses the same decision order as AllowViewing, returning the matching entry's AllowPTZ flag.
    ''' </summary>
    Public Function AllowPTZ(ByVal lServerID As Integer, ByVal lCameraNumber As Integer, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        For Each obj In m_Permissions
            Dim a As VIPermission = obj
            If a.ServerID = lServerID And a.CameraNumber = lCameraNumber Then
                Return a.AllowPTZ
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Applies the IP-or-server collection choice before looking up AllowPTZ.
    ''' </summary>
    Public Function AllowPTZ(ByVal c As Camera, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        Dim oPermissions As Collection
        If c.IsIPCamera Then
            oPermissions = m_IPPermissions
        Else : oPermissions = m_Permissions
        End If
        For Each obj In oPermissions
            Dim a As VIPermission = obj
            If a.ServerID = c.ServerID And a.CameraNumber = c.Identity Then
                Return a.AllowPTZ
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Uses the same decision order as AllowViewing, returning the matching entry's AllowPlayback
    ''' flag.
    ''' </summary>
    Public Function AllowPlayback(ByVal lServerID As Integer, ByVal lCameraNumber As Integer, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        For Each obj In m_Permissions
            Dim a As VIPermission = obj
            If a.ServerID = lServerID And a.CameraNumber = lCameraNumber Then
                Return a.AllowPlayback
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Applies the IP-or-server collection choice before looking up AllowPlayback.
    ''' </summary>
    Public Function AllowPlayback(ByVal c As Camera, Optional ByVal AdminOverwrite As Boolean = True) As Boolean
        If (AdminOverwrite And m_IsAdmin) Or m_VIGlobalVar.BypassSecurity Then Return True
        Dim oPermissions As Collection
        If c.IsIPCamera Then
            oPermissions = m_IPPermissions
        Else : oPermissions = m_Permissions
        End If
        For Each obj In oPermissions
            Dim a As VIPermission = obj
            If a.ServerID = c.ServerID And a.CameraNumber = c.Identity Then
                Return a.AllowPlayback
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Builds comma-wrapped tokens "kind-server-camera", with kind 1 for viewing, 2 for PTZ and 3
    ''' for playback. For one entry with server 3, camera 7, viewing and playback, the result is
    ''' ",1-3-7,3-3-7,". The surrounding commas let a whole token be found by searching for it with
    ''' commas on both sides. With no entries the result is ",", and for admins or under bypass it
    ''' is empty.
    ''' </summary>
    Public Function PermissionString() As String
        If m_IsAdmin Or m_VIGlobalVar.BypassSecurity Then Return String.Empty
        Dim obj
        Dim strPermission As String = ","
        For Each obj In m_Permissions
            Dim a As VIPermission = obj
            If (a.AllowViewing) Then strPermission = strPermission & "1" & "-" & a.ServerID & "-" & a.CameraNumber & ","
            If (a.AllowPTZ) Then strPermission = strPermission & "2" & "-" & a.ServerID & "-" & a.CameraNumber & ","
            If (a.AllowPlayback) Then strPermission = strPermission & "3" & "-" & a.ServerID & "-" & a.CameraNumber & ","
        Next
        For Each obj In m_IPPermissions
            Dim a As VIPermission = obj
            ' Because + binds tighter than &, ServerID plus VIPublic.IPServerOffset is added
            ' numerically before concatenation. This shifts IP server IDs into a separate range
            ' within the same string.
            If (a.AllowViewing) Then strPermission = strPermission & "1" & "-" & a.ServerID + VIPublic.IPServerOffset & "-" & a.CameraNumber & ","
            If (a.AllowPTZ) Then strPermission = strPermission & "2" & "-" & a.ServerID + VIPublic.IPServerOffset & "-" & a.CameraNumber & ","
            If (a.AllowPlayback) Then strPermission = strPermission & "3" & "-" & a.ServerID + VIPublic.IPServerOffset & "-" & a.CameraNumber & ","
        Next
        Return strPermission
    End Function

    ''' <summary>
    ''' Calls the stored procedure with the user ID and converts every row into a VIPermission. A
    ''' Nothing reader leaves the collection empty.
    ''' </summary>
    Public Sub LoadPermissions(ByVal lUserID As Integer, Optional ByVal connstring As String = "")
        Dim lReader As SqlDataReader
        m_Permissions = New Collection
        Dim strSql As String = "usp_User_GetPermissions " & lUserID
        lReader = DB.VIExecuteReader(strSql, connstring)
        If Not lReader Is Nothing Then
            ' Finally closes the reader even when a column conversion throws. The exception still
            ' reaches the caller, because there is no Catch.
            Try
            Do While lReader.Read
                Dim lItem As New VIPermission
                lItem.PermissionID = CInt(lReader("PermissionID"))
                lItem.UserID = CInt(lReader("UserID"))
                lItem.ServerID = CInt(lReader("ServerID"))
                lItem.AllowPlayback = CBool(lReader("AllowPlayBack"))
                lItem.CameraNumber = CInt(lReader("CameraNumber"))
                lItem.AllowViewing = CBool(lReader("AllowViewing"))
                lItem.AllowPTZ = CBool(lReader("AllowPTZ"))
                m_Permissions.Add(lItem)
            Loop
            Finally
            lReader.Close()
            lReader = Nothing
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Works like LoadPermissions, but the outer empty Catch swallows any failure. The collection
    ''' then keeps only the rows added before the failure, possibly none.
    ''' </summary>
    Public Sub LoadIPPermissions(ByVal lUserID As Integer, Optional ByVal connstring As String = "")
        m_IPPermissions = New Collection
        Try
            Dim lReader As SqlDataReader
            Dim strSql As String = "usp_User_GetIPPermissions " & lUserID
            lReader = DB.VIExecuteReader(strSql, connstring)
            If Not lReader Is Nothing Then
                Try
                Do While lReader.Read
                    Dim lItem As New VIPermission
                    lItem.PermissionID = CInt(lReader("PermissionID"))
                    lItem.UserID = CInt(lReader("UserID"))
                    lItem.CameraNumber = CInt(lReader("CameraID"))
                    lItem.AllowPlayback = CBool(lReader("AllowPlayBack"))
                    lItem.AllowViewing = CBool(lReader("AllowViewing"))
                    lItem.AllowPTZ = CBool(lReader("AllowPTZ"))
                    lItem.ServerID = CInt(lReader("ServerID"))
                    lItem.CameraName = CStr(lReader("CameraName"))
                    m_IPPermissions.Add(lItem)
                Loop
                Finally
                lReader.Close()
                lReader = Nothing
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sends the current fields to the insert/update procedure and takes the UserID from the first
    ''' row it returns. The result is True only when that ID is greater than 0.
    ''' </summary>
    Public Function AutoUpdate(Optional ByVal connstring As String = "") As Boolean
        AutoUpdate = False
        Dim lSQL As String = "usp_User_InsertUpdate " & Me.m_UserID & ",'"
        lSQL = lSQL & Replace(Me.m_UserName, "'", "''") & "','"
        lSQL = lSQL & Replace(Me.m_FullName, "'", "''") & "','"
        lSQL = lSQL & Replace(Me.m_Email, "'", "''") & "','"
        lSQL = lSQL & Replace(Me.m_Password, "'", "''") & "',"
        ' IIf yields 1 or 0, which concatenates as the digit for the last argument.
        lSQL = lSQL & IIf(Me.m_IsAdmin, 1, 0)
        Dim lReader As SqlDataReader
        lReader = DB.VIExecuteReader(lSQL, connstring)
        If Not lReader Is Nothing Then
            If lReader.Read Then
                m_UserID = nzero(lReader("UserID"))
                If m_UserID > 0 Then AutoUpdate = True
            End If
            lReader.Close()
            lReader = Nothing
        End If
        ' The permission type is written separately because the procedure call above does not
        ' include it. This runs even when the first step failed, using whatever m_UserID then
        ' holds.
        lSQL = "Update Users SET UserType = " & CInt(m_iPermissionType) & " WHERE UserID = " & m_UserID
        DB.VIExecuteSQL(lSQL, CommandType.Text, connstring)
    End Function
    ''' <summary>
    ''' Only IDs above 0 trigger Load, and its result is ignored. Otherwise the object keeps default
    ''' fields and empty collections.
    ''' </summary>
    Public Sub New(ByVal lUserID As Integer, Optional ByVal connstring As String = "")
        If lUserID > 0 Then
            Me.Load(lUserID, connstring)
        End If
    End Sub

    ''' <summary>
    ''' Accepts 0 to 4 unchanged, so 2 becomes Power_User. Anything outside that range, such as 7 or
    ''' -1, becomes Administrator for admins and Power_User for everyone else. Callers pass the raw
    ''' column as an Object, so converting it to Integer can throw before this body runs.
    ''' </summary>
    Private Function ValidatePermissionType(ByVal iInput As Integer, ByVal bAdmin As Boolean) As Permission_types
        If iInput < 0 Or iInput >= 5 Then
            If bAdmin Then
                Return Permission_types.Administrator
            Else
                Return Permission_types.Power_User
            End If
        End If
        Return CType(iInput, Permission_types)
    End Function
    ''' <summary>
    ''' Removes the user with the current m_UserID through the stored procedure and returns True
    ''' when VIExecuteSQL reports success. The in-memory fields are left as they were.
    ''' </summary>
    Public Function Delete(Optional ByVal connstring As String = "") As Boolean
        Delete = False
        Dim lSQL As String = "usp_User_Delete " & Me.m_UserID
        If DB.VIExecuteSQL(lSQL, CommandType.Text, connstring) Then Delete = True
    End Function
    ''' <summary>
    ''' Reloads the GlobalVariables instance, whose BypassSecurity flag overrides every permission
    ''' check in this class.
    ''' </summary>
    Public Sub LoadGlobalOptions(Optional ByVal connstring As String = "")
        m_VIGlobalVar.Load(connstring)
    End Sub
End Class
