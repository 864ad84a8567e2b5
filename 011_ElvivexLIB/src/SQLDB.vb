''' <summary>
''' ElviVex.Management.DB with one connection string the program sets.
''' </summary>
Public Class SQLDB
    Inherits ElviVex.Management.DB

    ''' <summary>
    ''' Set once at start-up. While it is empty, ElviVex.Management.DB reads the stored one.
    ''' </summary>
    Public Shared glbConnectionString As String

    ''' <summary>
    ''' Runs sql on glbConnectionString into a DataSet; an empty tableName names the table "Table".
    ''' Returns Nothing on any failure. The last argument is not used (callers pass 0).
    ''' </summary>
    Public Shared Function VIExecuteDatesetE(ByVal sql As String, ByVal tableName As String, ByVal iUnused As Integer) As DataSet
        If String.IsNullOrEmpty(tableName) Then tableName = "Table"
        Return VIExecuteDateset(sql, tableName, glbConnectionString)
    End Function

End Class
