' Represents one digital output channel row. Load reads it by server, channel number and id into
' the backing fields, and AutoUpdate writes the name and active flag back through an update
' procedure. Unlike DigitaIn, it keeps no linked lists.
Imports System.Management
Imports System.Data.SqlClient

Public Class DigitaOut
    Private m_ServerID As Integer
    Private m_DOID As Integer
    Private m_DONumber As Integer
    Private m_Active As Boolean
    Private m_DOName As String

    Public Overrides Function ToString() As String
        ' Example: DOID 5 and name Siren give CH-5:Siren.
        Return "CH-" & m_DOID & ":" & m_DOName
    End Function

    Property DOID() As Integer
        Get
            Return m_DOID
        End Get
        Set(ByVal value As Integer)
            m_DOID = value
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
    Property DONumber() As Integer
        Get
            DONumber = m_DONumber
        End Get
        Set(ByVal value As Integer)
            m_DONumber = value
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

    Property DOName() As String
        Get
            DOName = m_DOName
        End Get
        Set(ByVal value As String)
            m_DOName = value
        End Set
    End Property


#Region "OUTPUT"
    Public Function Load(ByVal lServerID As Integer, ByVal lDONumber As Integer, ByVal lDOID As Integer) As Boolean
        Dim Result As Boolean = False
        Dim Dataquery As String
        Dim DR As SqlDataReader
        Dim Stt As Boolean = False


        ' All three keys are sent unquoted as integers, for example usp_DigitalOut_Get 1, 2, 5.
        Dataquery = "usp_DigitalOut_Get " & lServerID & ", " & lDONumber & ", " & lDOID
        DR = DB.VIExecuteReader(Dataquery, "")

        If Not DR Is Nothing Then
            ' Only the first row is read. Result stays False when no row comes back or the reader
            ' is Nothing, and the fields are then left unchanged.
            If DR.Read Then
                m_DOID = DR.Item("DOID")
                m_ServerID = DR.Item("ServerID")
                m_DONumber = DR.Item("DONumber")
                m_Active = DR.Item("Active")
                m_DOName = DR.Item("Name")
                Result = True
            End If
            DR.Close()
            DR = Nothing
        End If
        Return Result
    End Function
#End Region

    Public Function AutoUpdate() As Boolean
        Dim Dataquery As String = ""
        AutoUpdate = False
        ' Both ServerID and DONumber must be positive; otherwise nothing is sent and False is
        ' returned.
        If m_ServerID > 0 And m_DONumber > 0 Then
            Dataquery = "usp_DigitalOut_Update " & m_DOID & ","
            Dataquery = Dataquery & m_ServerID & ","
            Dataquery = Dataquery & m_DONumber & ",'"
            ' Single quotes in the name are doubled so it stays one quoted argument, and Active is
            ' sent last as 1 or 0.
            Dataquery = Dataquery & Replace(m_DOName, "'", "''") & "',"
            Dataquery = Dataquery & IIf(m_Active, 1, 0)
            ' True reflects only VIExecuteSQL's success flag.
            If DB.VIExecuteSQL(Dataquery, CommandType.Text, "") Then
                AutoUpdate = True
            End If
        End If
    End Function

End Class
