' Represents one user: finds or creates the user's database record, looks up a display name from
' Windows directory services, and holds per-server permission flags and layouts. Find is the usual
' entry point: it fetches the full name, tries Load, and falls back to AddUser. Permission flags
' are cached per ServerID in a Hashtable that Load, AddUser and the private Permission property
' all fill. The Allow and IsAdmin setters change only that cache, so AutoUpdate must be called
' afterwards to write the flags back. Layouts and the default layout are loaded lazily on first
' read and then reused.
Option Strict Off
Option Explicit On
Imports System.DirectoryServices

Public Class User
    Dim m_UserID As Integer
    Dim m_UserName As String
    Dim m_FullName As String
    Dim m_DomainName As String
    ''' <summary>
    ''' Set by Load; DefaultLayout loads a layout only when this is above zero.
    ''' </summary>
    Dim m_DefaultLayoutID As Integer
    Dim m_Layouts As Collection
    Dim m_DefaultLayout As Layout
    Dim m_Ex As Exception
    ''' <summary>
    ''' Cache of Permission objects keyed by ServerID, shared by the flag properties, Load, AddUser
    ''' and AutoUpdate.
    ''' </summary>
    Dim m_Permissions As New Hashtable
    Dim m_ComputerName As String = System.Net.Dns.GetHostName
    ''' <summary>
    ''' Set only by the constructor; when True, the playback, viewing and admin getters return True
    ''' without reading permissions.
    ''' </summary>
    Dim m_BypassSecurity As Boolean = False
    ''' <summary>
    ''' Returns the cached Permission for ServerID, or builds one from the user ID and ServerID and
    ''' caches it. A Hashtable lookup on a missing key yields Nothing, so each ServerID is built at
    ''' most once, and Add never meets a duplicate key.
    ''' </summary>
    Private ReadOnly Property Permission(ByVal ServerID As Integer) As Permission
        Get
            Dim retval As Permission
            If Not m_Permissions Is Nothing Then
                retval = m_Permissions(ServerID)
            End If
            If retval Is Nothing Then
                Dim item As Permission
                'Not in our collection - load it
                item = New Permission(m_UserID, ServerID)
                If Not item Is Nothing Then
                    m_Permissions.Add(ServerID, item)

                    retval = item
                    item = Nothing
                End If
            End If
            Permission = retval
            retval = Nothing

        End Get
    End Property

    Public ReadOnly Property FullName() As String
        Get
            FullName = m_FullName
        End Get
    End Property

    Public Property UserName() As String
        Get
            UserName = m_UserName
        End Get
        Set(ByVal Value As String)
            'Just set the name
            m_UserName = Value
        End Set
    End Property
    Public ReadOnly Property DomainName() As String
        Get
            DomainName = m_DomainName
        End Get
    End Property
    Public ReadOnly Property Ex() As Exception
        Get
            Ex = m_Ex
        End Get
    End Property

    ''' <summary>
    ''' ServerID 0 matches any layout. For example, with a cached layout on server 3, asking for 5
    ''' returns Nothing, while asking for 3 or 0 returns the layout. The loaded layout stays cached
    ''' even when it does not match.
    ''' </summary>
    Public Property DefaultLayout(Optional ByVal ServerID As Integer = 0) As Layout
        Get
            If m_DefaultLayout Is Nothing Then
                If m_DefaultLayoutID > 0 Then
                    'Must load it
                    m_DefaultLayout = New Layout
                    If m_DefaultLayout.Load(m_DefaultLayoutID) Then
                        If (m_DefaultLayout.ServerID = ServerID) Or (ServerID = 0) Then
                            DefaultLayout = m_DefaultLayout
                        End If
                    Else
                        ' Clearing the failed load means the next read tries to load it again.
                        m_DefaultLayout = Nothing
                    End If
                End If
            Else
                If (m_DefaultLayout.ServerID = ServerID) Or (ServerID = 0) Then
                    DefaultLayout = m_DefaultLayout
                End If
            End If
        End Get
        Set(ByVal Value As Layout)
            m_DefaultLayout = Value
        End Set
    End Property
    Public Property UserID() As Integer
        Get
            UserID = m_UserID
        End Get
        Set(ByVal Value As Integer)
            m_UserID = Value
        End Set
    End Property
    ''' <summary>
    ''' For example, with an empty domain the full name stays empty and the Len(domain) test still
    ''' allows AddUser. With a domain whose directory entry has an empty FullName, the user is not
    ''' added and Find returns False.
    ''' </summary>
    Public Function Find(ByVal domain As String, ByVal u As String, Optional ByVal ServerID As Integer = 0) As Boolean
        Dim retval As Boolean = False
        'First go look for them in AD
        m_FullName = GetFullWindowsName(domain, u)
        If Not Load(domain, u, ServerID) Then
            If Len(domain) = 0 Or Len(m_FullName) > 0 Then
                retval = AddUser(domain, u, ServerID)
            End If
        Else
            retval = True
        End If
        Find = retval
    End Function
    ''' <summary>
    ''' Returns Nothing for an empty domain and u for any exception, so a failed directory lookup
    ''' still gives Find a non-empty name.
    ''' </summary>
    Public Function GetFullWindowsName(ByVal domain As String, ByVal u As String) As String
        Try
            If Len(domain) = 0 Then
                Exit Try
            Else
                Dim lds As New System.DirectoryServices.DirectoryEntry("WinNT://" + domain + "/" + u)
                Dim results As System.DirectoryServices.SearchResult
                Try
                    GetFullWindowsName = lds.Properties("FullName").Value
                    If Len(GetFullWindowsName) <= 0 Then
                        Using s As New System.DirectoryServices.DirectorySearcher
                            s.SearchRoot = lds
                            s.SearchScope = DirectoryServices.SearchScope.Base
                            ' If FindOne finds nothing, results is Nothing, GetDirectoryEntry
                            ' throws, and the outer Catch returns u.
                            s.Filter = "(objectClass=user)&(userName=*" + u + "*)"
                            results = s.FindOne
                        End Using
                        ' The first entry is disposed before lds is replaced, so the Finally below
                        ' disposes the replacement.
                        lds.Dispose()
                        lds = results.GetDirectoryEntry
                        GetFullWindowsName = lds.Properties("FullName").Value
                    End If
                Finally
                    lds.Dispose()
                End Try
            End If
        Catch ex As Exception
            GetFullWindowsName = u
        End Try
    End Function
    Public Property AllowPlayBack(ByVal ServerID As Integer) As Boolean
        Get
            If m_BypassSecurity Then AllowPlayBack = True : Exit Property
            Dim item As Permission = Permission(ServerID)
            AllowPlayBack = False
            If Not item Is Nothing Then
                'Found in colleciton!
                AllowPlayBack = item.AllowPlayback
            End If
            item = Nothing
        End Get
        Set(ByVal Value As Boolean)
            Dim item As Permission = Permission(ServerID)

            If Not item Is Nothing Then
                'Found in colleciton!
                item.AllowPlayback = Value
            End If
            item = Nothing
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other flags, this getter has no bypass check, so it always reads the stored
    ''' permission.
    ''' </summary>
    Public Property AllowRecording(ByVal ServerID As Integer) As Boolean
        Get
            Dim item As Permission = Permission(ServerID)

            AllowRecording = False
            If Not item Is Nothing Then
                'Found in colleciton!
                AllowRecording = item.AllowRecording
            End If
            item = Nothing
        End Get
        Set(ByVal Value As Boolean)
            Dim item As Permission = Permission(ServerID)

            If Not item Is Nothing Then
                'Found in colleciton!
                item.AllowRecording = Value
            End If
            item = Nothing
        End Set
    End Property

    Public Property AllowViewing(ByVal ServerID As Integer) As Boolean
        Get
            If m_BypassSecurity Then AllowViewing = True : Exit Property

            Dim item As Permission = Permission(ServerID)

            AllowViewing = False
            If Not item Is Nothing Then
                'Found in colleciton!
                AllowViewing = item.AllowViewing
            End If
            item = Nothing
        End Get
        Set(ByVal Value As Boolean)
            Dim item As Permission = Permission(ServerID)

            If Not item Is Nothing Then
                'Found in colleciton!
                item.AllowViewing = Value
            End If
            item = Nothing
        End Set
    End Property

    Public Property IsAdmin(ByVal ServerID As Integer) As Boolean
        Get
            If m_BypassSecurity Then
                IsAdmin = True
                Exit Property
            End If
            Dim item As Permission = Permission(ServerID)

            IsAdmin = False
            If Not item Is Nothing Then
                'Found in colleciton!
                IsAdmin = item.IsAdmin
            End If
            item = Nothing
        End Get
        Set(ByVal Value As Boolean)
            Dim item As Permission = Permission(ServerID)

            If Not item Is Nothing Then
                'Found in colleciton!
                item.IsAdmin = Value
            End If
            item = Nothing
        End Set
    End Property
    ''' <summary>
    ''' The collection is built once and reused, so only the ServerID of the first successful read
    ''' decides its contents. If the reader is Nothing, m_Layouts stays Nothing and the next read
    ''' retries.
    ''' </summary>
    Public ReadOnly Property Layouts(Optional ByVal ServerID As Integer = 0) As Collection
        Get
            If m_Layouts Is Nothing Then
                Dim sql As String
                Dim r As SqlClient.SqlDataReader
                Dim item As Layout
                Dim ret As Boolean
                'Must load the collection!
                sql = "sp_SYS_Layouts_Get " & m_UserID & ", " & ServerID
                r = DB.VIExecuteReader(sql, "")
                If Not (r Is Nothing) Then
                    m_Layouts = New Collection
                    Do While r.Read
                        item = New Layout
                        ' A row that fails LoadData is skipped. A row that throws has its
                        ' exception kept in m_Ex and the loop continues.
                        Try
                            ret = item.LoadData(VI.nzero(r("LayoutID")), VI.nz(r("LayoutName"), ""), 0)
                            If ret Then
                                m_Layouts.Add(item)
                            End If
                        Catch eX As Exception
                            m_Ex = eX
                        End Try
                    Loop
                    r.Close()
                    Layouts = m_Layouts
                Else
                    ' Copies DB.ex into m_Ex so callers can read it through Ex.
                    m_Ex = DB.ex
                End If
            Else
                Layouts = m_Layouts
            End If
        End Get
    End Property

    Public Function Load(ByVal domain As String, ByVal u As String, Optional ByVal ServerID As Integer = 0) As Boolean
        Dim sql As String
        Dim r As SqlClient.SqlDataReader
        ' Single quotes are doubled inside the quoted arguments, so a name like a'b is sent as
        ' 'a''b'. ServerID goes in unquoted as a number.
        sql = "sp_User_Get '" & Replace(domain, "'", "''") & "', '" & Replace(u, "'", "''") & "', " & ServerID
        r = DB.VIExecuteReader(sql, "")
        Load = False
        If Not (r Is Nothing) Then
            ' Only the first row is read. With no row, Load returns False and leaves the fields
            ' unchanged.
            If r.Read Then
                Dim p As Permission
                'Found it
                m_UserName = u
                m_DomainName = domain
                m_UserID = VI.nzero(r("UserID"))
                m_DefaultLayoutID = VI.nzero(r("LayoutID"))
                'Now stuff into my permission collection
                If ServerID > 0 Then
                    p = New Permission
                    p.ServerID = ServerID
                    p.AllowPlayback = VI.nzero(r("AllowPlayback"))
                    p.AllowRecording = VI.nzero(r("AllowRecording"))
                    p.AllowViewing = VI.nzero(r("AllowViewing"))
                    p.IsAdmin = VI.nzero(r("IsAdmin"))
                    ' Replaces any permission already cached for this ServerID.
                    m_Permissions(ServerID) = p
                End If
                Load = True
            End If
            r.Close()
            r = Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns True only when VIExecuteSQL reports success. The object's fields are left as they
    ''' were.
    ''' </summary>
    Public Function Delete() As Boolean
        Dim sql As String
        Dim ret As Boolean = False
        sql = "sp_User_Delete " & m_UserID
        If DB.VIExecuteSQL(sql, CommandType.Text, "") Then
            ret = True
        End If
        Delete = ret
    End Function

    Public Function AddUser(ByVal Domain As String, ByVal u As String, ByVal ServerID As Integer, Optional ByVal AllowPlayback As Boolean = False, Optional ByVal AllowRecording As Boolean = False, Optional ByVal AllowViewing As Boolean = False, Optional ByVal IsAdmin As Boolean = False) As Boolean
        Dim retval As Boolean = False
        Dim sql As String
        Dim r As SqlClient.SqlDataReader
        Dim p As Permission

        ' Name and domain are set before the insert, so they stay set even when it fails.
        m_UserName = u
        m_DomainName = Domain
        ' Each flag is sent as 1 or 0. For example, ServerID 4 with only AllowViewing set gives ",
        ' 4, 0, 0, 1, 0" after the quoted names.
        sql = "sp_User_Insert '" & Replace(Domain, "'", "''") & "', '" & Replace(u, "'", "''") & "', " & ServerID & ", " & IIf(AllowPlayback, 1, 0) & ", " & IIf(AllowRecording, 1, 0) & ", " & IIf(AllowViewing, 1, 0) & ", " & IIf(IsAdmin, 1, 0)
        r = DB.VIExecuteReader(sql, "")
        If Not (r Is Nothing) Then
            If r.Read Then
                retval = True
                m_UserID = r("UserID")
                r.Close()
                p = New Permission
                p.AllowPlayback = AllowPlayback
                p.AllowRecording = AllowRecording
                p.AllowViewing = AllowViewing
                p.IsAdmin = IsAdmin
                ' Caches the flags that were just inserted, under ServerID (including 0), so later
                ' getters do not rebuild the entry.
                m_Permissions(ServerID) = p
                p = Nothing
            Else
                r.Close()
            End If
            r = Nothing
        End If
        AddUser = retval
    End Function

    ''' <summary>
    ''' Writes the cached flags for ServerID back to the database. It is needed after any Allow or
    ''' IsAdmin setter, because they change only the cache. Returns False when no Permission exists
    ''' or execution fails.
    ''' </summary>
    Public Function AutoUpdate(ByVal ServerID As Integer) As Boolean
        Dim um As Permission
        Dim sql As String = ""
        Dim retval As Boolean = False
        um = Permission(ServerID)
        If Not um Is Nothing Then
            'Found it
            sql = "sp_User_Update " & m_UserID & ", " & ServerID & ", " & IIf(um.AllowPlayback, 1, 0) & ", " & IIf(um.AllowRecording, 1, 0) & ", " & IIf(um.AllowViewing, 1, 0) & ", " & IIf(um.IsAdmin, 1, 0)
            If DB.VIExecuteSQL(sql, CommandType.Text, "") Then
                retval = True
            End If
        End If
        um = Nothing
        AutoUpdate = retval
        retval = Nothing
    End Function
    Public Function AddLayout(ByVal LayoutName As String, Optional ByVal ServerID As Integer = 0, Optional ByVal IsDefault As Boolean = False) As Layout
        Dim retval As Layout
        Dim l As New Layout
        If l.Add(m_UserID, ServerID, LayoutName, IsDefault) Then
            retval = l
            ' The layout is appended only to an already loaded collection. Otherwise the
            ' collection is built on the next Layouts read.
            If Not m_Layouts Is Nothing Then m_Layouts.Add(l)
        Else
            ' On failure the function returns Nothing, and the layout's error is kept in m_Ex.
            m_Ex = l.Ex
        End If
        AddLayout = retval
        retval = Nothing
    End Function
    Public Sub New()
        Dim s As String
        Try
            ' Only the exact value "1" turns the bypass on. Any exception leaves it False.
            s = VIGetRegistryValue("BypassSecurity")
            If s = "1" Then m_BypassSecurity = True
        Catch ex As Exception

        End Try

    End Sub
End Class
