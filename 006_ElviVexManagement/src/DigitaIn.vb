' Represents one digital input channel row and the outputs and cameras linked to it. Load reads
' the row chosen by server, channel number and id, and then LoadDigitalInBound refills the two
' public lists from their own procedures, using the loaded DIID. ControlNumber is the combined
' size of those lists, and AutoUpdate writes the channel's name and active flag back. Each list is
' cleared before it is refilled, so repeated loads replace entries rather than append them.
Imports System.Management
Imports System.Data.SqlClient

Public Class DigitaIn

    Private m_ServerID As Integer
    Private m_DIID As Integer
    Private m_DINumber As Integer
    Private m_Active As Boolean
    Private m_DIName As String

    Public m_InBoundOut As New ArrayList
    Public m_InBoundCamera As New ArrayList

    Public Overrides Function ToString() As String
        ' Example: DIID 3 and name Gate give CH-3:Gate.
        Return "CH-" & m_DIID & ":" & m_DIName
    End Function
    ReadOnly Property ControlNumber() As Integer
        Get
            ' Counts linked outputs plus linked cameras, and stays 0 until the lists have been
            ' filled.
            Return m_InBoundOut.Count + m_InBoundCamera.Count
        End Get
    End Property
    Property DIID() As Integer
        Get
            Return m_DIID
        End Get
        Set(ByVal value As Integer)
            m_DIID = value
        End Set
    End Property

    Property ServerID() As Integer
        Get
            ServerID = m_ServerID
        End Get
        Set(ByVal value As Integer)
            m_ServerID = value
        End Set
    End Property
    Property DINUmber() As Integer
        Get
            DINUmber = m_DINumber
        End Get
        Set(ByVal value As Integer)
            m_DINumber = value
        End Set
    End Property

    Property Active() As Boolean
        Get
            Active = m_Active
        End Get
        Set(ByVal value As Boolean)
            m_Active = value
        End Set
    End Property

    Property DIName() As String
        Get
            DIName = m_DIName
        End Get
        Set(ByVal value As String)
            m_DIName = value
        End Set
    End Property


    Public Function LoadDigitalInBound() As Boolean
        ' Both lists are keyed by m_DIID, so DIID must be set before this runs; Load calls it
        ' right after reading the row.
        InBoundOut(m_DIID)
        InBoundCamera(m_DIID)

    End Function


    Public Function Load(ByVal lServerID As Integer, ByVal lDINumber As Integer, ByVal lDIID As Integer) As Boolean
        ' Result stays False when no row is read or the reader is Nothing, and the fields then
        ' keep their previous values.
        Dim Result As Boolean = False
        Dim Dataquery As String
        Dim DR As SqlDataReader


        Dataquery = "usp_DigitalIn_Get " & lServerID & ", " & lDINumber & ", " & lDIID
        DR = DB.VIExecuteReader(Dataquery, "")

        If Not DR Is Nothing Then
            ' Only the first row is used. Columns are assigned without null handling, so each one
            ' must hold a value.
            If DR.Read Then
                m_DIID = DR.Item("DIID")
                m_ServerID = DR.Item("ServerID")
                m_DINumber = DR.Item("DINumber")
                m_Active = DR.Item("Active")
                m_DIName = DR.Item("Name")
                LoadDigitalInBound()
                Result = True
            End If
            DR.Close()
            DR = Nothing
        End If
        Return Result
    End Function


    Private Sub InBoundOut(ByVal lDIID As Integer)
        ' The list is cleared before the query, so a Nothing reader leaves it empty rather than
        ' holding old entries.
        m_InBoundOut.Clear()
        Dim Doutput As DigitalInOutControl
        Dim Dataquery As String
        Dim DR As SqlDataReader
        Dataquery = "usp_DINOUT_Get_ByDIID " & lDIID
        DR = DB.VIExecuteReader(Dataquery, "")
        If Not DR Is Nothing Then
            Dim L As Integer

            While DR.Read
                ' Each row becomes a new DigitalInOutControl holding the linked output's id,
                ' server, number and duration.
                Doutput = New DigitalInOutControl
                Doutput.DOID = DR.Item("DOID")
                Doutput.ServerID = DR.Item("ServerID")
                Doutput.DONumber = DR.Item("DONumber")
                Doutput.Duration = DR.Item("Duration")
                L = DR.Item("DOID")
                m_InBoundOut.Add(Doutput)
            End While

            DR.Close()
            DR = Nothing

        End If
    End Sub
    Private Sub InBoundCamera(ByVal lDIID As Integer)
        m_InBoundCamera.Clear()
        Dim cameraIn As DigitalCameraInControl
        Dim Dataquery As String
        Dim DR As SqlDataReader
        Dataquery = "usp_CameraIN_Get_ByDIID " & lDIID
        DR = DB.VIExecuteReader(Dataquery, "")
        If Not DR Is Nothing Then
            While DR.Read
                ' Each row becomes a DigitalCameraInControl holding the linked camera's id,
                ' server, number and duration.
                cameraIn = New DigitalCameraInControl
                cameraIn.CameraID = DR.Item("CameraID")
                cameraIn.ServerID = DR.Item("ServerID")
                cameraIn.CameraNumber = DR.Item("CameraNumber")
                cameraIn.Duration = DR.Item("Duration")
                m_InBoundCamera.Add(cameraIn)
            End While

            DR.Close()
            DR = Nothing

        End If
    End Sub

    Public Function AutoUpdate() As Boolean
        Dim Dataquery As String = ""
        AutoUpdate = False
        ' Nothing is sent unless both ServerID and DINumber are positive, and AutoUpdate then
        ' stays False.
        If m_ServerID > 0 And m_DINumber > 0 Then
            Dataquery = "usp_DigitalIn_Update " & m_DIID & ","
            Dataquery = Dataquery & m_ServerID & ","
            Dataquery = Dataquery & m_DINumber & ",'"
            Dataquery = Dataquery & Replace(m_DIName, "'", "''") & "',"
            ' Example: DIID 3, ServerID 1, DINumber 2, name Gate and active give
            ' usp_DigitalIn_Update 3,1,2,'Gate',1.
            Dataquery = Dataquery & IIf(m_Active, 1, 0)
            ' The result reflects only VIExecuteSQL's success flag; no row is read back.
            If DB.VIExecuteSQL(Dataquery, CommandType.Text, "") Then
                AutoUpdate = True
            End If
        End If
    End Function


End Class
