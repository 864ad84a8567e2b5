''' <summary>
''' Keeps named window layouts in memory, where each scheme holds one screen rectangle per captured
''' window. The constructor takes the monitor station window and a table of open dialogs keyed by
''' dialog type. SavePosition reads the current bounds of these windows into a scheme and creates
''' the scheme if the name is new. GetPositionNameList and ChangeName list and rename the schemes
''' held in m_lstSchemes.
''' </summary>
Public Class SaveMonitorPosition
    Private m_hshDialogs As Hashtable
    Private m_msMonitor As Elvivex.UI.MonitorStationEx
    Private m_lstSchemes As New List(Of DisplayScheme)

    Public Enum DisplayWindowType
        MainConsole
        LiveWindow
        MediaPlayer
        Configuration
        FacilityMap
    End Enum

    ''' <summary>
    ''' A named layout whose Items stays Nothing until ClearList or the setter gives it a list.
    ''' </summary>
    Private Class DisplayScheme
        Public Property Name() As String
            Get
                Return m_strName
            End Get
            Set(ByVal value As String)
                m_strName = value
            End Set
        End Property
        Private m_strName As String

        Public Property Items() As List(Of DisplayItem)
            Get
                Return m_lstItems
            End Get
            Set(ByVal value As List(Of DisplayItem))
                m_lstItems = value
            End Set
        End Property
        Private m_lstItems As List(Of DisplayItem)

        Public Sub ClearList()
            m_lstItems = New List(Of DisplayItem)
        End Sub
    End Class

    Private Class DisplayItem
        Public eType As DisplayWindowType
        Public iWidth As Integer
        Public iHeight As Integer
        ''' <summary>
        ''' Derived edge: a window at top 100 with height 300 has a bottom of 400. iRight works the
        ''' same way from iLeft and iWidth.
        ''' </summary>
        Public ReadOnly Property iBottom As Integer
            Get
                Return iTop + iHeight
            End Get
        End Property

        Public ReadOnly Property iRight As Integer
            Get
                Return iLeft + iWidth
            End Get
        End Property
        Public iTop As Integer
        Public iLeft As Integer

        Private strConfig1 As String
        Private strConfig2 As String
        Private iConfig1 As String
        Public Property Config1() As Integer
            Get
                Return iConfig1
            End Get
            Set(ByVal value As Integer)
                iConfig1 = value
            End Set
        End Property
    End Class

    Public Sub New(ByRef hshDialogs As Hashtable, ByRef localMonitor As Elvivex.UI.MonitorStationEx)
        m_hshDialogs = hshDialogs
        m_msMonitor = localMonitor
    End Sub


    Public Sub SavePosition(ByVal strName As String)
        Dim dsScheme As DisplayScheme = Nothing
        ' The loop never stops early, so if two schemes share a name, the last one matched is the
        ' one refilled.
        For Each dsItem As DisplayScheme In m_lstSchemes
            If dsItem.Name = strName Then
                dsScheme = dsItem
                dsScheme.Items = New List(Of DisplayItem)
            End If
        Next

        ' When no scheme has this name, a new one is created and appended, so the name list grows
        ' by one.
        If dsScheme Is Nothing Then
            dsScheme = New DisplayScheme
            dsScheme.Name = strName
            m_lstSchemes.Add(dsScheme)
        End If
        ' A new scheme needs this because its Items is still Nothing. For an existing scheme, it
        ' drops the previous capture.
        dsScheme.ClearList()

        'add main console first
        Dim diMain As New DisplayItem
        diMain.eType = DisplayWindowType.MainConsole
        diMain.iTop = m_msMonitor.Top
        diMain.iLeft = m_msMonitor.Left
        diMain.iHeight = m_msMonitor.Height
        diMain.iWidth = m_msMonitor.Width
        dsScheme.Items.Add(diMain)

        'next add live video pane
        Dim frmLive As Form = m_hshDialogs(Elvivex.UI.MSTypes.Dialogs.Live)
        If Not frmLive Is Nothing Then
            diMain = SetStandardProperties(frmLive)
            diMain.eType = DisplayWindowType.LiveWindow
            dsScheme.Items.Add(diMain)
        End If

    End Sub
    ''' <summary>
    ''' Copies only the bounds. The caller must set eType, which otherwise stays at its default
    ''' value, MainConsole.
    ''' </summary>
    Private Function SetStandardProperties(ByRef dlg As Form) As DisplayItem
        Dim diItem As New DisplayItem

        diItem.iTop = dlg.Top
        diItem.iLeft = dlg.Left
        diItem.iWidth = dlg.Width
        diItem.iHeight = dlg.Height

        Return diItem
    End Function
    Public Sub LoadSavePosition(ByVal strName As String)

    End Sub
    ''' <summary>
    ''' Builds a new list of names in the order the schemes were first saved.
    ''' </summary>
    Public Function GetPositionNameList() As List(Of String)
        Dim lstNames As New List(Of String)
        For Each dsItem As DisplayScheme In m_lstSchemes
            lstNames.Add(dsItem.Name)
        Next
        Return lstNames
    End Function
    ''' <summary>
    ''' Returns False if strNew is already taken (this includes strNew equal to strOriginal) or if
    ''' no scheme is named strOriginal. Otherwise every scheme named strOriginal is renamed and True
    ''' is returned. For example, with schemes A and B, ChangeName(A, B) returns False and
    ''' ChangeName(A, C) returns True.
    ''' </summary>
    Public Function ChangeName(ByVal strOriginal As String, ByVal strNew As String) As Boolean
        Dim blnRet As Boolean = False
        Dim blnNameExists As Boolean = False
        For Each dsItem As DisplayScheme In m_lstSchemes
            If dsItem.Name = strNew Then
                blnNameExists = True
            End If
        Next

        If blnNameExists = False Then
            For Each dsItem As DisplayScheme In m_lstSchemes
                If dsItem.Name = strOriginal Then
                    dsItem.Name = strNew
                    blnRet = True
                End If
            Next
        End If

        Return blnRet
    End Function
End Class
