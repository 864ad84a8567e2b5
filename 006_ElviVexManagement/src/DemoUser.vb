' Holds one user's account fields and moves them to and from the database through stored
' procedures. Verify passes a user name and password to usp_DemoUser_Verify and, if a row comes
' back, fills every field from it. AutoUpdate sends the current fields to
' usp_DemoUser_InsertUpdate and takes back the UserID it returns. Both build the command text by
' concatenation, doubling each single quote in string values so each value stays inside its quoted
' literal. The properties only read or write the backing fields, and AccessCount is set only by
' Verify.
Imports System.Management
Imports System.Data.SqlClient

Public Class DemoUser

    
    Private m_UserID As Integer
    Private m_UserName As String = String.Empty
    Private m_FullName As String = String.Empty
    Private m_IsAdmin As Boolean = False

    Private m_Password As String = String.Empty
    Private m_Email As String = String.Empty
    Private m_CompanyName As String = String.Empty
    Private m_PhoneNumber As String = String.Empty
    Private m_AccessCount As Integer

    ReadOnly Property AccessCount() As Integer
        Get
            Return m_AccessCount
        End Get
    End Property
    Property CompanyName() As String
        Get
            Return m_CompanyName
        End Get
        Set(ByVal value As String)
            m_CompanyName = value
        End Set
    End Property

    Property PhoneNunber() As String
        Get
            Return m_PhoneNumber
        End Get
        Set(ByVal value As String)
            m_PhoneNumber = value
        End Set
    End Property

    Property UserID() As Integer
        Get
            Return m_UserID
        End Get
        Set(ByVal value As Integer)
            m_UserID = value
        End Set
    End Property


    Property Email() As String
        Get
            Return m_Email
        End Get
        Set(ByVal value As String)
            m_Email = value
        End Set
    End Property

    Property Password() As String
        Get
            Password = m_Password
        End Get
        Set(ByVal value As String)
            m_Password = value
        End Set
    End Property
    Property FullName() As String
        Get
            FullName = m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property
    Property UserName() As String
        Get
            UserName = m_UserName
        End Get
        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property
    Property IsAdmin() As Boolean
        Get
            Return m_IsAdmin
        End Get
        Set(ByVal RHS As Boolean)
            m_IsAdmin = RHS
        End Set
    End Property

#Region "OUTPUT"
    Public Function Verify(ByVal lUserName As String, ByVal lPassword As String) As Boolean

        Dim Dataquery As String
        Dim DR As SqlDataReader
        ' Verify starts as False (0 converts to False), so any path that finds no row returns
        ' False.
        Verify = 0
        ' Example: name a'b and password x give usp_DemoUser_Verify 'a''b','x'.
        Dataquery = "usp_DemoUser_Verify '" & Replace(lUserName, "'", "''") & "','" & Replace(lPassword, "'", "''") & "'"
        DR = DB.VIExecuteReader(Dataquery, "")
        ' A Nothing reader is skipped, which leaves every field as it was and Verify False.
        If Not DR Is Nothing Then
            ' Only the first row is read. AccessCount is assigned directly, so that column must
            ' hold a number, while the other columns pass through nz or nzero.
            If DR.Read Then
                m_UserID = nzero(DR.Item("UserID"))
                m_UserName = nz(DR.Item("UserName"), "")
                m_FullName = nz(DR.Item("FullName"), "")
                m_Password = nz(DR.Item("Password"), "")
                m_Email = nz(DR.Item("Email"), "")
                m_IsAdmin = nzero(DR.Item("IsAdmin"))
                m_CompanyName = nz(DR.Item("CompanyName"), "")
                m_PhoneNumber = nz(DR.Item("PhoneNumber"), "")
                m_AccessCount = DR.Item("AccessCount")
                Verify = True
            End If
            DR.Close()
            DR = Nothing
        End If
    End Function

#End Region
    Public Function AutoUpdate() As Boolean
        Dim Dataquery As String
        Dim DR As SqlDataReader
        AutoUpdate = False

        ' Parameters go in this order: UserID unquoted, then quoted UserName, FullName, Email,
        ' Password, PhoneNumber and CompanyName, then IsAdmin as 1 or 0.
        Dataquery = "usp_DemoUser_InsertUpdate " & m_UserID & ",'"
        Dataquery = Dataquery & Replace(m_UserName, "'", "''") & "','"
        Dataquery = Dataquery & Replace(m_FullName, "'", "''") & "','"
        Dataquery = Dataquery & Replace(m_Email, "'", "''") & "','"
        Dataquery = Dataquery & Replace(m_Password, "'", "''") & "','"
        Dataquery = Dataquery & Replace(m_PhoneNumber, "'", "''") & "','"
        Dataquery = Dataquery & Replace(m_CompanyName, "'", "''") & "',"

        Dataquery = Dataquery & IIf(m_IsAdmin, 1, 0)

        DR = DB.VIExecuteReader(Dataquery, "")

        If Not DR Is Nothing Then
            If DR.Read Then
                ' The UserID returned by the procedure replaces m_UserID even when it is zero or
                ' less, and only a positive value makes AutoUpdate return True.
                m_UserID = nzero(DR.Item("UserID"))
                If m_UserID > 0 Then
                    AutoUpdate = True

                End If
            End If
            DR.Close()
            DR = Nothing
        End If
    End Function


End Class
