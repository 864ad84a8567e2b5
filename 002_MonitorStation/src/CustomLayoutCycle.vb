' A dialog that builds an ordered cycle list of layouts from two sources: standard layout
' configurations and custom layouts read from the server item list given to the constructor. On
' load it fills both source lists. Add buttons and double-clicks copy the selected entries into
' the cycle list, where they can be moved or removed. Callers can prefill the cycle list with
' SetLayouts and read it back with GetLayouts. Every entry is a MyListboxItem, and the list boxes
' display its Name.
Imports Elvivex.RES
Imports Elvivex.LIB
Imports Elvivex.UI

Public Class CustomLayoutCycle
    ''' <summary>
    ''' Holds the caller's list object itself, so LoadCustom reflects whatever the list contains
    ''' each time it runs, including after the layout setup dialog.
    ''' </summary>
    Private m_aryLsi As ArrayList
    Private m_lsi As LocalServerItem
    Private m_imgList As ImageList

    Public Sub New(ByRef aryLsi As ArrayList)
        InitializeComponent()
        m_aryLsi = aryLsi
    End Sub
    Private Sub CustomLayoutCycle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = My.Resources.OEMManagement.viewer
        btnDown.Image = ImageManagement.GetImage(ImageManagement.GeneralImageList.ArrowDown_Control)
        btnUp.Image = ImageManagement.GetImage(ImageManagement.GeneralImageList.ArrowUP_Control)
        btnRemove.Image = ImageManagement.GetImage(ImageManagement.GeneralImageList.ArrowLeft_Control)
        btnAdd.Image = ImageManagement.GetImage(ImageManagement.GeneralImageList.ArrowRight_Control)
        btnAddCustom.Image = ImageManagement.GetImage(ImageManagement.GeneralImageList.ArrowRight_Control)

        LoadStandard()
        LoadCustom()
    End Sub
    Private Sub LoadStandard()
        ' Standard entries are numbered from 1 in the order GetConfigList returns them, so three
        ' names get Types 1, 2 and 3. Custom entries keep the default Type of 0.
        Dim index As Integer = 1
        Dim item As MyListboxItem
        m_imgList = ImageManagement.GetNewMainImgList()
        Dim str As String() = LayoutClass.GetConfigList(False)
        lvStandard.Items.Clear()
        For Each x As String In str
            item = New MyListboxItem
            item.Name = x
            item.Type = index
            lvStandard.Items.Add(item)
            index += 1
        Next
    End Sub
    Private Sub LoadCustom()
        ' Without a server list, the custom list box is not cleared and keeps any earlier
        ' contents.
        If m_aryLsi Is Nothing Then Return
        Dim item As MyListboxItem
        lvCustom.Items.Clear()
        For Each lsi As LocalServerItem In m_aryLsi
            For Each lay As Elvivex.LIB.LayoutClass In lsi.LayoutArray
                item = New MyListboxItem
                ' The server name is joined to the layout name with a backslash, so a layout
                ' "Lobby" on server "SRV1" shows as "SRV1\Lobby".
                item.Name = lsi.Server.ServerName & "\" & lay.Name
                item.ClassString = lay.Cameras
                item.LayoutGrid = lay.LayoutType
                lvCustom.Items.Add(item)
            Next
        Next
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
    Private Sub btnLayouts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLayouts.Click
        Dim frm = New LayoutSetup(m_lsi, m_aryLsi)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Rebuilds the custom list from the server items so it shows their layouts as they are
            ' after the setup dialog closes with OK.
            LoadCustom()

        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim NewItem As MyListboxItem
        ' Each selected entry is copied rather than moved, so one source entry can appear several
        ' times in the cycle list, and each copy can be removed on its own.
        For Each item As MyListboxItem In lvStandard.SelectedItems
            NewItem = New MyListboxItem
            NewItem.Name = item.Name
            NewItem.ClassString = item.ClassString
            NewItem.Type = item.Type
            lvCycleOrder.Items.Add(NewItem)
        Next

    End Sub

    Private Sub lvStandard_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        btnAdd_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Selected items are gathered first, because removing items while enumerating
        ' SelectedItems would change that collection during the loop.
        Dim ary As New List(Of MyListboxItem)
        For Each item As MyListboxItem In lvCycleOrder.SelectedItems
            ary.Add(item)
        Next
        For Each item As MyListboxItem In ary
            lvCycleOrder.Items.Remove(item)
        Next
    End Sub

    Private Sub btnAddCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCustom.Click
        Dim NewItem As MyListboxItem
        For Each item As MyListboxItem In lvCustom.SelectedItems
            NewItem = New MyListboxItem
            NewItem.Name = item.Name
            NewItem.ClassString = item.ClassString
            NewItem.LayoutGrid = item.LayoutGrid

            ' Custom entries always carry Type 0 from LoadCustom, so copies made here have Type 0
            ' too.
            NewItem.Type = item.Type
            lvCycleOrder.Items.Add(NewItem)
        Next

    End Sub
    Private Sub lvCustom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        btnAddCustom_Click(Nothing, Nothing)
    End Sub
    Public Function GetLayouts() As ArrayList
        Dim ary As New ArrayList
        ' Returns the same item objects held by the list box, in display order, not copies.
        For Each item As MyListboxItem In lvCycleOrder.Items
            ary.Add(item)
        Next
        Return ary
    End Function
    Public Sub SetLayouts(ByRef aryIn As ArrayList)
        For Each item As MyListboxItem In aryIn
            ' Appends to any entries already present and adds the caller's objects themselves.
            lvCycleOrder.Items.Add(item)
        Next
    End Sub
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Returns when nothing is selected (-1) or the item is already at the top. For example,
        ' index 2 is removed, reinserted at 1, and the selection follows it.
        If lvCycleOrder.SelectedIndex <= 0 Then Return
        Dim Selected As Integer = lvCycleOrder.SelectedIndex
        Dim item As MyListboxItem = lvCycleOrder.SelectedItem
        lvCycleOrder.Items.RemoveAt(Selected)
        lvCycleOrder.Items.Insert(Selected - 1, item)
        lvCycleOrder.SelectedIndex = Selected - 1
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' Returns when nothing is selected or the item is last. With three items, index 2 cannot
        ' move down.
        If lvCycleOrder.SelectedIndex < 0 Or lvCycleOrder.SelectedIndex >= lvCycleOrder.Items.Count - 1 Then Return
        Dim Selected As Integer = lvCycleOrder.SelectedIndex
        Dim item As MyListboxItem = lvCycleOrder.SelectedItem
        lvCycleOrder.Items.RemoveAt(Selected)
        lvCycleOrder.Items.Insert(Selected + 1, item)
        lvCycleOrder.SelectedIndex = Selected + 1
    End Sub

    Private Sub lvCustom_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCustom.DoubleClick
        btnAddCustom_Click(Nothing, Nothing)
    End Sub

    Private Sub lvStandard_DoubleClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvStandard.DoubleClick
        btnAdd_Click(Nothing, Nothing)
    End Sub

    Private Sub lvCycleOrder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCycleOrder.DoubleClick
        ' Double-clicking a cycle entry removes every selected cycle entry.
        btnRemove_Click(Nothing, Nothing)
    End Sub
    <Serializable()> _
    Public Class MyListboxItem
        Public Name As String = String.Empty
        Public Type As Integer = 0
        Public LayoutGrid As Integer = 0
        Public ClassString As String = String.Empty
        ''' <summary>
        ''' List boxes call ToString to show an item, so the Name field is the visible text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Class

End Class
