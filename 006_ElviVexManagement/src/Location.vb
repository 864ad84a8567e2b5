''' <summary>
''' One site record keyed by LocationID, with the site name held in Name.
''' </summary>
Public Class Location


    ''' <summary>
    ''' An ID of 0 means no record: Load and Add reset it to 0 on failure, and Update does nothing
    ''' while it is 0.
    ''' </summary>
    Dim m_LocationID As Long
    Dim m_Location As String
    Dim m_Ex As Exception

    Public ReadOnly Property Ex() As Exception
        Get
            Return m_Ex
        End Get
    End Property

    Public Property Name() As String
        Get
            Return m_Location
        End Get
        Set(ByVal value As String)
            m_Location = value
        End Set
    End Property

    Public Property LocationID() As Long
        Get
            Return m_LocationID
        End Get
        Set(ByVal value As Long)
            m_LocationID = value
        End Set
    End Property

    ''' <summary>
    ''' A missing row or a missing reader resets the ID to 0 and the name to "", so a failed Load
    ''' clears the record held before. Ex is set only when no reader comes back.
    ''' </summary>
    Public Function Load(ByVal LocationID As Long) As Boolean
        Dim rd As SqlClient.SqlDataReader
        Dim bReturn As Boolean = False
        Dim sSQL As String = "sp_Location_Get " & LocationID
        rd = DB.VIExecuteReader(sSQL, "")
        If rd IsNot Nothing Then
            If rd.Read = True Then
                m_Location = rd("Location")
                m_LocationID = LocationID
                bReturn = True
            Else
                m_LocationID = 0
                m_Location = ""
            End If
            rd.Close()
        Else
            m_LocationID = 0
            m_Location = ""
            m_Ex = DB.ex
        End If

        Return bReturn
    End Function


    ''' <summary>
    ''' The new ID is read from the LocationID column of the first returned row. When there is no
    ''' row or no reader, the ID and name are cleared in the same way Load clears them, and False is
    ''' returned.
    ''' </summary>
    Public Function Add(ByVal LocationName As String) As Boolean
        Dim bReturn As Boolean = False
        Dim rd As SqlClient.SqlDataReader
        Dim sSQL As String = "sp_Location_Insert '" & VI.rq(LocationName) & "', 0"
        rd = DB.VIExecuteReader(sSQL, "")
        bReturn = False
        If rd IsNot Nothing Then
            If rd.Read = True Then
                bReturn = True
                m_Location = LocationName
                m_LocationID = rd("LocationID")
            Else
                bReturn = False
                m_LocationID = 0
                m_Location = ""
            End If
            rd.Close()
        Else
            m_LocationID = 0
            m_Location = ""
            m_Ex = DB.ex
        End If
        rd = Nothing
        Return bReturn
    End Function

    ''' <summary>
    ''' Requires a nonzero ID and returns False without any database call otherwise. constring is
    ''' passed straight to DB.VIExecuteSQL; its default "" matches what the other methods in this
    ''' class pass.
    ''' </summary>
    Public Function Update(ByVal LocationName As String, Optional ByVal constring As String = "") As Boolean
        Dim sSQL As String

        Dim bReturn As Boolean = False

        If m_LocationID <> 0 Then
            sSQL = "sp_Location_Update " & m_LocationID & ", '" & VI.rq(LocationName) & "'"
            If DB.VIExecuteSQL(sSQL, CommandType.Text, constring) Then
                ' The name in memory changes only after the database call succeeds, so a
                ' failed update leaves Name as it was.
                m_Location = LocationName
                bReturn = True
            Else
                m_Ex = DB.ex
            End If
        End If
        Return bReturn
    End Function

    Public Sub Dispose()
    End Sub


End Class
