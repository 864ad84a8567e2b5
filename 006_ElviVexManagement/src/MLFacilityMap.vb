''' <summary>
''' Holds a facility map and its placed items, read from and written to the FM_FacilityMap tables.
''' ShowType is stored as the single leading digit of the FacilityName column: AutoUpdate writes the
''' two joined, and the constructors split them apart again. The item list and ImageBody are loaded
''' on first access and guarded by flags, so each is read at most once. AddMapItem and DeleteMapItem
''' change the list in memory, with DeleteMapItem also deleting the item's row. AutoUpdate saves the
''' map first and then every item, passing each one the map's ID and connection string.
''' </summary>
Public Class MLFacilityMap
    ''' <summary>
    ''' 0 means the map is not saved yet: AutoUpdate then inserts it, and SetDefault,
    ''' SetServerDefault and FacilityMapItems return without querying.
    ''' </summary>
    Dim m_FaciMapID As Integer
    Dim m_FacilityName As String
    Dim m_Width As Integer
    Dim m_Height As Integer
    Dim m_ShowDefault As Boolean

    ''' <summary>
    ''' Kept in 0..3 by AutoUpdate so that it always fits the one-character prefix stored in front
    ''' of FacilityName.
    ''' </summary>
    Dim m_ShowType As Integer

    Dim m_ImageBody As Byte()
    ''' <summary>
    ''' Set before the query runs, so a failed read or a null column is not retried, and ImageBody
    ''' stays Nothing.
    ''' </summary>
    Dim m_ImageBodyFlag As Boolean

    Dim m_FacilityMapItems As ArrayList
    ''' <summary>
    ''' Set on the first read, whatever its outcome, so later reads return the cached list even if
    ''' the query failed.
    ''' </summary>
    Dim m_FacilityMapItemsFlag As Boolean

    Dim m_TempItem As MLFacilityMapItem
    Dim m_ServerID As Integer
    ''' <summary>
    ''' Passed to every DB call; both constructors that set no connection leave it as String.Empty.
    ''' </summary>
    Dim m_strConnection As String


    Property ConnectionString() As String
        Get
            Return m_strConnection
        End Get
        Set(ByVal Value As String)
            m_strConnection = Value
        End Set
    End Property

    Public Property ServerID() As Integer
        Get
            Return m_ServerID
        End Get
        Set(ByVal Value As Integer)
            m_ServerID = Value
        End Set
    End Property

    Public Property FaciMapID() As Integer
        Get
            Return m_FaciMapID
        End Get
        Set(ByVal Value As Integer)
            m_FaciMapID = Value
        End Set
    End Property

    Public Property ShowDefault() As Boolean
        Get
            Return m_ShowDefault
        End Get
        Set(ByVal Value As Boolean)
            m_ShowDefault = Value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as Short over an Integer field. Values outside 0..3 are accepted here and reset only
    ''' when AutoUpdate runs.
    ''' </summary>
    Public Property ShowType() As Short
        Get
            Return m_ShowType
        End Get

        Set(ByVal Value As Short)
            m_ShowType = Value
        End Set

    End Property

    ''' <summary>
    ''' The result of the call is not checked, and nothing in this object changes.
    ''' </summary>
    Sub SetDefault()
        If m_FaciMapID = 0 Then Exit Sub
        Dim sSql As String
        sSql = "usp_FM_FacilityMap_SetDefault " & m_FaciMapID
        DB.VIExecuteSQL(sSql, System.Data.CommandType.Text, m_strConnection)
    End Sub

    Sub SetServerDefault(ByVal lServerID As Integer)
        If m_FaciMapID = 0 Then Exit Sub
        Dim sSql As String
        sSql = "usp_FM_FacilityMap_SetServerDefault " & m_FaciMapID & "," & lServerID
        DB.VIExecuteSQL(sSql, System.Data.CommandType.Text, m_strConnection)
    End Sub

    Public Property FacilityName() As String
        Get
            Return m_FacilityName
        End Get
        Set(ByVal Value As String)
            m_FacilityName = Value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal Value As Integer)
            m_Width = Value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return m_Height
        End Get
        Set(ByVal Value As Integer)
            m_Height = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for an unsaved map, even though the list already exists and AddMapItem may
    ''' have filled it. IsIPServer picks the query only on the first read; after that the cached
    ''' list comes back whatever the argument is.
    ''' </summary>
    ReadOnly Property FacilityMapItems(Optional ByVal IsIPServer As Boolean = False) As ArrayList
        Get
            If m_FaciMapID = 0 Then Return Nothing
            If Not m_FacilityMapItemsFlag Then
                m_FacilityMapItemsFlag = True
                Dim reader As SqlClient.SqlDataReader
                Dim mlItem As MLFacilityMapItem
                Dim sTempName As String
                Dim sSql As String
                If IsIPServer Then
                    sSql = "usp_FM_IPFacilityMapItems_All " & m_FaciMapID
                Else
                    sSql = "usp_FM_FacilityMapItems_All " & m_FaciMapID
                End If

                reader = DB.VIExecuteReader(sSql, m_strConnection)
                ' Rows are appended to whatever AddMapItem already put in the list. When no reader
                ' comes back, the list stays as it is and the flag stops any retry.
                If reader Is Nothing = False Then
                    Do While (reader.Read())
                        mlItem = New MLFacilityMapItem
                        mlItem.FaciMapID = m_FaciMapID
                        ' The ItemID setter reads Reserved through the map's connection.
                        mlItem.m_strConnection = m_strConnection
                        ' ItemID is assigned before LinkType so the item's Reserved text is loaded
                        ' first. A stored range such as "45" then survives the LinkType setter,
                        ' which writes "1" only when Val of Reserved is 0.
                        mlItem.ItemID = CInt(reader("ItemID"))
                        mlItem.ServerID = CInt(reader("ServerID"))
                        mlItem.CameraNumber = CInt(reader("CameraNumber"))
                        mlItem.LinkID = CInt(reader("LinkID"))
                        mlItem.LinkType = CInt(reader("LinkType"))
                        ' The setter has already folded 3 into 0 and 5 into 4, so ranged cameras
                        ' also reach the first case: camera 5 linked to "Lobby" shows "5 - Lobby".
                        ' A layout named "Front;..." shows "Front". A layout name with no ";" or
                        ' starting with ";" shows "Layout".
                        Select Case mlItem.LinkType
                            Case MLFacilityMapItem.ItemType.Camera_Item, MLFacilityMapItem.ItemType.IPCamera_Item, MLFacilityMapItem.ItemType.Camera_PTZ
                                mlItem.LinkName = mlItem.CameraNumber.ToString() & " - " & reader("LinkName")
                            Case MLFacilityMapItem.ItemType.Layout_Item
                                sTempName = CStr(reader("LinkName"))
                                If sTempName.IndexOf(";") > 0 Then
                                    mlItem.LinkName = sTempName.Substring(0, sTempName.IndexOf(";"))
                                Else
                                    mlItem.LinkName = "Layout"
                                End If
                            Case Else
                                mlItem.LinkName = CStr(reader("LinkName"))
                        End Select
                        mlItem.X = CInt(reader("X"))
                        mlItem.Y = CInt(reader("Y"))
                        m_FacilityMapItems.Add(mlItem)
                    Loop
                    reader.Close()
                    reader = Nothing
                End If
                Return m_FacilityMapItems
            Else
                Return m_FacilityMapItems
            End If
        End Get
    End Property

    Public Overrides Function ToString() As String
        ' Len of Nothing is 0, so a map with no name shows its ID instead.
        Return IIf(Len(m_FacilityName) > 0, m_FacilityName, m_FaciMapID)
    End Function

    Public Property ImageBody() As Byte()
        Get
            ' A null ImageBody column makes the CType cast throw. That is caught, ImageBody stays
            ' Nothing, and the flag keeps it that way.
            If Not m_ImageBodyFlag Then
                m_ImageBodyFlag = True
                Dim reader As SqlClient.SqlDataReader
                Dim sSql As String
                sSql = "select ImageBody from  FM_FacilityMap where FaciMapID = " & m_FaciMapID
                reader = DB.VIExecuteReader(sSql, m_strConnection)
                If reader Is Nothing = False Then
                    If reader.Read = True Then
                        Try
                            m_ImageBody = CType(reader("ImageBody"), Byte())
                        Catch ex As Exception
                        End Try
                    End If
                    reader.Close()
                    reader = Nothing
                End If
            End If
            Return m_ImageBody
        End Get
        Set(ByVal Value As Byte())
            Try
                If Value Is Nothing Then Exit Property
                ' Nothing and any array shorter than 68 bytes are ignored without writing. The
                ' cache is not touched in those cases either.
                If Value.Length < 68 Then Exit Property
                Dim arr As New ArrayList
                Dim p As SqlClient.SqlParameter
                p = New SqlClient.SqlParameter("@FaciMapID", SqlDbType.Int)
                Dim p1 As SqlClient.SqlParameter
                p1 = New SqlClient.SqlParameter("@flag", SqlDbType.Bit)
                Dim p2 As SqlClient.SqlParameter
                p2 = New SqlClient.SqlParameter("@Image", SqlDbType.Image)
                p.Value = m_FaciMapID
                ' ImageOut calls the same procedure with @flag set to 2; here it is 0.
                p1.Value = 0
                p2.Value = Value

                arr.Add(p)
                arr.Add(p2)
                arr.Add(p1)
                DB.VIExecuteStoreProcedure("usp_FM_FacilityMap_ImageInsert", arr, m_strConnection)
                ' Filling the cache here means the getter returns these bytes without reading them
                ' back.
                m_ImageBodyFlag = True
                m_ImageBody = Value
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Not cached: every read queries the row again. Any error is swallowed, and the result is then
    ''' Nothing.
    ''' </summary>
    Public Property ImageOut() As Byte()
        Get
            Dim bImage As Byte() = Nothing
            Dim sSql As String
            sSql = "select ImageOut from  FM_FacilityMap where FaciMapID = " & m_FaciMapID
            Try
                Dim reader As SqlClient.SqlDataReader
                reader = DB.VIExecuteReader(sSql, m_strConnection)
                If reader Is Nothing = False Then
                    If reader.Read = True Then
                        bImage = CType(reader("ImageOut"), Byte())
                    End If
                End If
                reader.Close()
                reader = Nothing
            Catch ex As Exception
            End Try
            Return bImage
        End Get
        Set(ByVal Value As Byte())
            Try
                If Value Is Nothing Then Exit Property
                If Value.Length < 68 Then Exit Property

                Dim arr As New ArrayList

                Dim p As SqlClient.SqlParameter
                p = New SqlClient.SqlParameter("@FaciMapID", SqlDbType.Int)
                Dim p1 As SqlClient.SqlParameter
                p1 = New SqlClient.SqlParameter("@flag", SqlDbType.Bit)
                Dim p2 As SqlClient.SqlParameter
                p2 = New SqlClient.SqlParameter("@Image", SqlDbType.Image)

                p.Value = m_FaciMapID
                p1.Value = 2
                p2.Value = Value

                arr.Add(p)
                arr.Add(p2)
                arr.Add(p1)
                DB.VIExecuteStoreProcedure("usp_FM_FacilityMap_ImageInsert", arr, m_strConnection)

            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Matches on LinkID and LinkType, not on the object itself. The row deleted is the one for
    ''' tmpItem's own ItemID. Only the first matching list entry is removed.
    ''' </summary>
    Sub DeleteMapItem(ByVal tmpItem As MLFacilityMapItem)
        If tmpItem Is Nothing Then Exit Sub
        Dim mlItem As MLFacilityMapItem
        Dim I As Integer
        For I = 0 To m_FacilityMapItems.Count - 1
            mlItem = CType(m_FacilityMapItems(I), MLFacilityMapItem)
            If mlItem.LinkID = tmpItem.LinkID And mlItem.LinkType = tmpItem.LinkType Then
                tmpItem.Delete()
                m_FacilityMapItems.RemoveAt(I)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' An item whose LinkID and LinkType are already present moves the existing entry instead of
    ''' adding a duplicate. For example, camera link 12 at (10,20) becomes (50,60) when another
    ''' link-12 camera item at (50,60) is added. Layout items are never merged. Nothing is saved
    ''' until AutoUpdate runs.
    ''' </summary>
    Sub AddMapItem(ByVal tmpItem As MLFacilityMapItem)
        If tmpItem Is Nothing Then Exit Sub
        Dim mlItem As MLFacilityMapItem
        Dim I As Integer
        For I = 0 To m_FacilityMapItems.Count - 1
            mlItem = CType(m_FacilityMapItems(I), MLFacilityMapItem)
            If mlItem.LinkID = tmpItem.LinkID And mlItem.LinkType = tmpItem.LinkType And tmpItem.LinkType <> MLFacilityMapItem.ItemType.Layout_Item Then
                mlItem.X = tmpItem.X
                mlItem.Y = tmpItem.Y
                Exit Sub
            End If
        Next
        tmpItem.FaciMapID = m_FaciMapID
        m_FacilityMapItems.Add(tmpItem)
    End Sub

    ''' <summary>
    ''' Releases nothing in memory. It runs usp_FM_FacilityMap_Delete with this ID and 1, so calling
    ''' it changes the database.
    ''' </summary>
    Sub Dispose()
        Dim sSql As String
        sSql = "usp_FM_FacilityMap_Delete " & m_FaciMapID & ",1"
        DB.VIExecuteSQL(sSql, System.Data.CommandType.Text, m_strConnection)
    End Sub

    Sub AutoUpdate(ByVal bSaveItems As Boolean)
        ' Keeps the prefix to one digit. ShowType 2 with the name "Plant" is stored as "2Plant",
        ' which the constructors split back into 2 and "Plant". A value of 12 would give "12Plant"
        ' and break that split.
        If m_ShowType < 0 Or m_ShowType > 3 Then m_ShowType = 0
        Dim reader As SqlClient.SqlDataReader
        Dim sSql As String
        Dim tmpString As String = Replace(m_ShowType & m_FacilityName, "'", "''")
        ' Both branches take the first returned column as the map's ID. This is how an unsaved map
        ' (ID 0) gets its new ID.
        If m_FaciMapID = 0 Then
            sSql = "usp_FM_FacilityMap_Update 0,'" & tmpString & "'," & m_Width & "," & m_Height
            reader = DB.VIExecuteReader(sSql, m_strConnection)
            If reader Is Nothing = False Then
                If reader.Read = True Then
                    m_FaciMapID = CInt(reader(0))
                End If
                reader.Close()
            End If
        Else
            sSql = "usp_FM_FacilityMap_Update " & m_FaciMapID & ",'" & tmpString & "'," & m_Width & "," & m_Height
            reader = DB.VIExecuteReader(sSql, m_strConnection)
            If reader Is Nothing = False Then
                If reader.Read = True Then
                    m_FaciMapID = CInt(reader(0))
                End If
                reader.Close()
            End If
        End If

        ' Items are saved only once the map has an ID and the caller asks for it. The map's ID and
        ' connection reach each item before its own AutoUpdate.
        If m_FaciMapID > 0 And bSaveItems Then
            If Not m_FacilityMapItems Is Nothing Then
                If m_FacilityMapItems.Count > 0 Then
                    Dim tmpItem As MLFacilityMapItem
                    For Each tmpItem In m_FacilityMapItems
                        ' Each item takes the map's ID and connection string before saving, so maps
                        ' and items are written through the same connection.
                        tmpItem.FaciMapID = m_FaciMapID
                        tmpItem.m_strConnection = m_strConnection
                        tmpItem.AutoUpdate()
                    Next
                End If
            End If
        End If
    End Sub

    Sub New()
        ' The list exists from construction on, which AddMapItem, DeleteMapItem and the lazy load
        ' rely on.
        m_FacilityMapItems = New ArrayList
        m_strConnection = String.Empty
    End Sub

    ''' <summary>
    ''' Reads through an empty connection string. If the first character of FacilityName is not a
    ''' digit, or the name is empty, CShort or Substring throws. The catch then leaves every later
    ''' field at its default, while Height and Width are already set.
    ''' </summary>
    Sub New(ByVal lFaciMapID As Integer)
        m_FacilityMapItems = New ArrayList
        m_strConnection = String.Empty
        m_FaciMapID = lFaciMapID
        Dim reader As SqlClient.SqlDataReader
        Dim sSql As String
        sSql = "select FaciMapID,FacilityName,Width,Height,ShowDefault,ServerID from FM_FacilityMap where FaciMapID = " & m_FaciMapID
        reader = DB.VIExecuteReader(sSql, m_strConnection)
        If reader Is Nothing = False Then
            If reader.Read = True Then
                Try
                    m_Height = CInt(reader("Height"))
                    m_Width = CInt(reader("Width"))
                    Dim temp As String = CStr(reader("FacilityName"))

                    m_ShowType = CShort(temp.Substring(0, 1))
                    m_FacilityName = temp.Substring(1, temp.Length - 1)
                    m_FaciMapID = CInt(reader("FaciMapID"))
                    m_ShowDefault = CBool(reader("ShowDefault"))
                    m_ServerID = CInt(reader("ServerID"))
                Catch ex As Exception
                End Try

            End If
            reader.Close()
            reader = Nothing
        End If
    End Sub

    Sub New(ByVal lFaciMapID As Integer, ByVal strConnection As String)
        m_FacilityMapItems = New ArrayList
        m_strConnection = String.Empty
        m_FaciMapID = lFaciMapID
        ' The connection is stored before the query, so the read and every later call on this map
        ' use it.
        m_strConnection = strConnection
        Dim reader As SqlClient.SqlDataReader
        Dim sSql As String
        sSql = "select FaciMapID,FacilityName,Width,Height,ShowDefault,ServerID, Reserved from FM_FacilityMap where FaciMapID = " & m_FaciMapID
        reader = DB.VIExecuteReader(sSql, m_strConnection)
        If reader Is Nothing = False Then
            If reader.Read = True Then
                Try
                    m_Height = CInt(reader("Height"))
                    m_Width = CInt(reader("Width"))
                    Dim temp As String = CStr(reader("FacilityName"))

                    m_ShowType = CShort(temp.Substring(0, 1))
                    m_FacilityName = temp.Substring(1, temp.Length - 1)
                    m_FaciMapID = CInt(reader("FaciMapID"))
                    m_ShowDefault = CBool(reader("ShowDefault"))
                    m_ServerID = CInt(reader("ServerID"))
                Catch ex As Exception
                End Try

            End If
            reader.Close()
            reader = Nothing
        End If
    End Sub

End Class

''' <summary>
''' One marker placed on a map, linked to a camera, map or layout by LinkID and LinkType at position
''' X, Y. The Reserved text holds either a camera range or ";"-separated layout data, read when
''' ItemID is set and written by AutoUpdate.
''' </summary>
Public Class MLFacilityMapItem

    ''' <summary>
    ''' The setter folds Camera_with_Range and Camera_PTZ_with_Range into their base values plus a
    ''' range. IPCamera_Item_with_Range is stored as given.
    ''' </summary>
    Public Enum ItemType
        Camera_Item = 0
        IPCamera_Item = 1
        MLFacilityMap = 2
        Camera_with_Range = 3
        Camera_PTZ = 4
        Camera_PTZ_with_Range = 5
        IPCamera_Item_with_Range = 6
        Layout_Item = 7
    End Enum

    Public m_iItemID As Integer
    Public ServerID As Integer
    Public CameraNumber As Integer
    Public FaciMapID As Integer
    Public LinkID As Integer
    Public m_iLinkType As Integer
    Public LinkName As String
    Public X As Integer
    Public Y As Integer
    Public m_strConnection As String

    ''' <summary>
    ''' With bExtended the base value and the range are joined again: m_iLinkType 0 with Reserved
    ''' "45" returns 3. AutoUpdate writes the value without bExtended, so the database gets the base
    ''' type and keeps the range in Reserved.
    ''' </summary>
    Public Property LinkType(Optional ByVal bExtended As Boolean = False) As Integer
        Get
            If bExtended = False Then
                Return m_iLinkType
            End If
            If IsCameraRange Then
                If m_iLinkType = ItemType.Camera_Item Then
                    Return ItemType.Camera_with_Range
                End If
                If m_iLinkType = ItemType.Camera_PTZ Then
                    Return ItemType.Camera_PTZ_with_Range
                End If
                If m_iLinkType = ItemType.IPCamera_Item Then
                    Return ItemType.IPCamera_Item_with_Range
                End If
            End If
            Return m_iLinkType
        End Get
        Set(ByVal Value As Integer)
            m_iLinkType = Value
            If Value = ItemType.Camera_with_Range Then
                m_iLinkType = ItemType.Camera_Item
                IsCameraRange = True
            Else
                If Value = ItemType.Camera_PTZ_with_Range Then
                    m_iLinkType = ItemType.Camera_PTZ
                    IsCameraRange = True
                End If
            End If
        End Set
    End Property

    Public Property IsCameraRange() As Boolean
        Get
            If m_strReserved Is Nothing Then Return False
            If m_strReserved.Length = 0 Then Return False
            ' Val reads the leading number, so "90" gives True, while "" or text that does not
            ' start with a positive number gives False.
            If Val(m_strReserved) > 0 Then
                Return True
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Setting True keeps an existing positive range and writes "1" only when there is
            ' none. Setting False clears Reserved completely, layout data included.
            If Value Then
                If Val(m_strReserved) = 0 Then
                    m_strReserved = "1"
                End If
            Else
                m_strReserved = String.Empty
            End If
        End Set
    End Property

    Public Property CameraRange() As Integer
        Get
            If m_strReserved Is Nothing Then Return 0
            If m_strReserved.Length = 0 Then Return 0
            Return CInt(Val(m_strReserved))
        End Get
        Set(ByVal Value As Integer)
            ' Clamped to 0..360: 400 is stored as "360" and -10 as "0". Setting 0 makes
            ' IsCameraRange False.
            If Value < 0 Then Value = 0
            If Value > 360 Then Value = 360
            m_strReserved = Value.ToString()
        End Set
    End Property

    ''' <summary>
    ''' One text field shared by the range properties and the layout properties. AutoUpdate writes
    ''' it to the Reserved column.
    ''' </summary>
    Private m_strReserved As String

    Public Property LayoutData() As String
        Get
            If m_strReserved Is Nothing Then
                Return ""
            Else
                Return m_strReserved
            End If
        End Get
        Set(ByVal Value As String)
            m_strReserved = Value
        End Set
    End Property

    Public ReadOnly Property LayoutCameraString() As String
        Get
            If m_strReserved Is Nothing Then Return ""
            ' Needs at least four ";" fields, and the fourth is returned: "a;b;3;d" gives "d".
            Dim a As String() = m_strReserved.Split(";"c)
            If a.Length < 4 Then Return ""
            Return a(3)
        End Get
    End Property

    Public ReadOnly Property LayoutTableNumber() As Integer
        Get
            If m_strReserved Is Nothing Then Return 0
            Dim a As String() = m_strReserved.Split(";"c)
            If a.Length < 4 Then Return 0
            ' Takes the third field, so "a;b;3;d" gives 3. A field that is not numeric makes CInt
            ' throw.
            Return CInt(a(2))
        End Get
    End Property

    Property ItemID() As Integer
        Get
            Return m_iItemID
        End Get
        Set(ByVal Value As Integer)
            m_iItemID = Value
            ' Any nonzero ID also loads Reserved, using m_strConnection, so the connection must be
            ' set first. With no row Reserved is unchanged. A null column makes CStr throw, which
            ' is caught.
            If Value = 0 Then Exit Property
            Try
                Dim reader As SqlClient.SqlDataReader
                Dim sSql As String
                sSql = "Select * from FM_FacilityMapItems Where ItemID= " & Value
                reader = DB.VIExecuteReader(sSql, m_strConnection)
                If reader Is Nothing = False Then
                    If reader.Read = True Then
                        m_strReserved = CStr(reader("Reserved"))
                    End If
                End If
                reader.Close()
            Catch ex As Exception
            End Try
        End Set
    End Property

    Sub AutoUpdate()
        Dim reader As SqlClient.SqlDataReader
        Dim sSql As String
        sSql = "usp_FM_FacilityMapItems_Update " & ItemID & "," _
                & FaciMapID & "," _
                & LinkID & "," _
                & LinkType & "," _
                & X & "," _
                & Y


        reader = DB.VIExecuteReader(sSql, m_strConnection)
        ' Reserved is captured before ItemID is assigned below. The ItemID setter rereads Reserved
        ' from the row the procedure just created and would otherwise replace the text held in
        ' memory.
        Dim sReserved As String = Replace(m_strReserved, "'", "''")
        ' An ItemID of 0 means a new item, and the first returned column becomes its ID. An
        ' existing item only needs its reader closed.
        If Me.ItemID = 0 Then
            If reader Is Nothing = False Then
                If reader.Read = True Then Me.ItemID = CInt(reader(0))
                reader.Close()
            End If
        ElseIf reader Is Nothing = False Then
            reader.Close()
        End If

        ' Reserved is written in a second statement, keyed by the ItemID that is current at this
        ' point.
        sSql = "Update FM_FacilityMapItems Set Reserved ='" & sReserved & "' WHERE ItemID = " & Me.ItemID

        DB.VIExecuteSQL(sSql, System.Data.CommandType.Text, m_strConnection)
    End Sub

    Sub Delete()
        ' Unsaved items, with an ItemID of 0, have no row, so nothing is sent.
        If ItemID > 0 Then
            Dim sSql As String
            sSql = "usp_FM_FacilityMapItems_Delete " & ItemID
            DB.VIExecuteSQL(sSql, System.Data.CommandType.Text, m_strConnection)
        End If
    End Sub

End Class
