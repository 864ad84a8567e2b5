' Wraps ADO.NET access to SQL Server behind shared methods, with connection strings read through
' Reg.VIGetRegistryValue and optionally passed through Crypto.DecryptString. VISQLConnection opens
' the main database and falls back to the second string. VISQLCommand hands out commands bound
' either to a fresh open connection or, while a transaction is active, to the shared transaction's
' connection. The execute methods close their connection after each call only when no transaction
' is active. GenerateTransaction must come before the calls that should join the transaction, and
' CommitTransaction or RollbackTransaction ends it and closes its connection; most failures go to
' m_Ex and show up as a False or Nothing result.
Imports System.Data.SqlClient
Imports System.Data

Public Class DB

    ''' <summary>
    ''' Holds the latest recorded failure. Nothing in this class resets it, so it can describe an
    ''' earlier call rather than the last one.
    ''' </summary>
    Private Shared m_Ex As Exception
    ''' <summary>
    ''' The single active transaction for the whole application domain. While it is set,
    ''' VISQLCommand enlists every command in it and the execute methods leave its connection open.
    ''' </summary>
    Private Shared m_Trans As SqlTransaction

    Private Enum DB_Mode
        Main_db = 0
        Secondary
    End Enum

    ''' <summary>
    ''' Decides which stored connection string VISQLConnection tries first. Only Main_db also gets
    ''' the retry with the second string.
    ''' </summary>
    Shared Dim m_UseDB As DB_Mode = DB_Mode.Main_db


    ''' <summary>
    ''' When True, both stored connection strings go through Crypto.DecryptString before they are
    ''' used.
    ''' </summary>
    Public Shared bEncrypt As Boolean = False
    Private Shared tdesKey As Byte()
    Private Shared tdesIV As Byte()

    Public Shared ReadOnly Property ConnectionString() As String
        Get
            Dim strConn As String, strConnReturn As String
            Dim c As New Crypto

            ' ConnectionString2 works the same way and differs only in the name of the value it
            ' reads.
            If bEncrypt Then
                strConn = Reg.VIGetRegistryValue("DataConnectionString")
                strConnReturn = Crypto.DecryptString(strConn)
            Else
                strConnReturn = Reg.VIGetRegistryValue("DataConnectionString")
            End If
            Return strConnReturn
        End Get
    End Property

    Public Shared ReadOnly Property ConnectionString2() As String
        Get
            Dim strConn As String, strConnReturn As String
            Dim c As New Crypto

            If bEncrypt Then
                strConn = Reg.VIGetRegistryValue("DataConnectionString1")
                strConnReturn = Crypto.DecryptString(strConn)
            Else
                strConnReturn = Reg.VIGetRegistryValue("DataConnectionString1")
            End If
            Return strConnReturn
        End Get
    End Property

    ''' <summary>
    ''' Returns a fresh empty Exception when no failure has been recorded, so callers can read
    ''' Message without checking for Nothing.
    ''' </summary>
    Public Shared ReadOnly Property ex() As Exception
        Get
            If m_Ex Is Nothing Then
                Return New Exception
            Else
                Return m_Ex
            End If
        End Get
    End Property

    ''' <summary>
    ''' Returns False when no connection could be opened or BeginTransaction failed. The
    ''' connection stays open until CommitTransaction or RollbackTransaction closes it.
    ''' </summary>
    Public Shared Function GenerateTransaction() As Boolean
        ' Uses the default connection choice, including the fallback to the second string. The
        ' opened connection then belongs to the transaction.
        Dim conn As SqlConnection = VISQLConnection()
        If conn IsNot Nothing Then
            Try
                m_Trans = conn.BeginTransaction()
                Return True
            Catch ex As Exception
                m_Ex = ex
            End Try
        End If
    End Function

    Public Shared Function CommitTransaction() As Boolean
        If m_Trans IsNot Nothing Then
            ' Captured before Commit because a committed SqlTransaction no longer reports its
            ' connection, and that connection still has to be closed.
            Dim conn As SqlConnection = m_Trans.Connection
            Try
                m_Trans.Commit()
                Return True
            Catch ex As Exception
                m_Ex = ex
            Finally
                m_Trans = Nothing
                If conn IsNot Nothing Then conn.Close()
            End Try
        End If
    End Function

    Public Shared Function RollbackTransaction() As Boolean
        If m_Trans IsNot Nothing Then
            Dim conn As SqlConnection = m_Trans.Connection
            Try
                m_Trans.Rollback()
                Return True
            Catch ex As Exception
                m_Ex = ex
            Finally
                ' Errors from Close are ignored so that m_Trans is still cleared afterwards.
                Try
                    conn.Close()
                Catch exp As Exception

                End Try
                m_Trans = Nothing
            End Try
        End If
    End Function

    ''' <summary>
    ''' Unlike the other execute methods, this one rethrows failures instead of recording them in
    ''' m_Ex. It returns False without running anything when the parameter list is Nothing or empty.
    ''' </summary>
    Public Shared Function VIExecuteStoreProcedure(ByVal strProcedure As String, ByVal ParamCollection As ArrayList, Optional ByVal connstring As String = "") As Boolean


        Dim param As SqlParameter
        Dim cmd As SqlCommand
        Dim b As Boolean


        If ParamCollection Is Nothing Then Return False
        If ParamCollection.Count < 1 Then Return False

        Try
            cmd = VISQLCommand(connstring)
            cmd.CommandText = strProcedure
            cmd.CommandType = CommandType.StoredProcedure

            ' The SqlParameter objects are attached as they are. ADO.NET rejects a parameter that
            ' is already in another command's collection, so each call needs fresh instances.
            For Each param In ParamCollection
                cmd.Parameters.Add(param)
            Next

            cmd.ExecuteNonQuery()
            If m_Trans Is Nothing Then
                cmd.Connection.Close()
            End If

            b = True


        Catch ex As Exception
            ' Closes only a connection this call opened; a transaction's connection stays open for
            ' CommitTransaction or RollbackTransaction.
            If m_Trans Is Nothing AndAlso cmd IsNot Nothing AndAlso cmd.Connection IsNot Nothing Then cmd.Connection.Close()
            Throw ex
        End Try

        Return b

    End Function


    ''' <summary>
    ''' Runs a stored procedure that stores an image. The procedure name and six scalar values come
    ''' packed into one string, and any failure gives False with m_Ex set.
    ''' </summary>
    Shared Function VIExecuteImageSQL(ByVal sql As String, ByVal typ As CommandType, ByVal photo() As Byte) As Boolean
        ' ---> Requires VISQLConnection
        Dim cmd As SqlCommand
        Dim res As Boolean = False

        cmd = VISQLCommand()

        ' VISQLCommand leaves Connection empty when no connection could be opened, so nothing runs
        ' and the result stays False.
        If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then

            Try
                Dim sqlParamR() As String
                Dim sqlParam() As String
                Dim sqlLength() As String
                Dim i, x As Integer
                Dim tsql As String = sql
                Dim sqlImage1 As String

                ' Expected shape is the name, one space, then comma-separated values. For
                ' "procName 12, 3, Lobby, 640, 480, 1" the procedure is procName, with @FaciMapID
                ' 12, @ServerID 3, @ImageDesc Lobby, @width 640, @height 480 and @active 1. A
                ' comma inside the description shifts the later fields. A missing value, or an
                ' extra space around the name, makes an index or CInt conversion throw.
                sqlParam = tsql.Split(New Char() {","c})
                sqlParamR = sqlParam(0).Split(New Char() {" "c})

                sql = sqlParamR(0).Trim()

                x = sqlParam.Length

                Dim int(x) As Integer

                int(0) = CInt(sqlParamR(1).Trim())


                cmd.CommandText = sql
                cmd.CommandType = CommandType.StoredProcedure

                Dim paramFaci As New SqlParameter("@FaciMapID", SqlDbType.Int)
                Dim paramServer As New SqlParameter("@ServerID", SqlDbType.Int)
                Dim paramImageDes As New SqlParameter("@ImageDesc", SqlDbType.VarChar, 50)
                Dim paramImageSizeW As New SqlParameter("@width", SqlDbType.Int)
                Dim paramImageSizeH As New SqlParameter("@height", SqlDbType.Int)
                Dim paramImageAct As New SqlParameter("@active", SqlDbType.Bit)
                Dim paramImage As New SqlParameter("@ImageBody", SqlDbType.Image)

                paramFaci.Value = int(0)
                paramServer.Value = CInt(sqlParam(1).Trim())
                paramImageDes.Value = sqlParam(2).Trim()
                paramImageSizeW.Value = CInt(sqlParam(3).Trim())
                paramImageSizeH.Value = CInt(sqlParam(4).Trim())
                paramImageAct.Value = CInt(sqlParam(5).Trim())
                paramImage.Value = photo

                cmd.Parameters.Add(paramFaci)
                cmd.Parameters.Add(paramServer)
                cmd.Parameters.Add(paramImageDes)
                cmd.Parameters.Add(paramImageSizeW)
                cmd.Parameters.Add(paramImageSizeH)
                cmd.Parameters.Add(paramImageAct)
                cmd.Parameters.Add(paramImage)

                cmd.ExecuteNonQuery()

                If m_Trans Is Nothing Then
                    cmd.Connection.Close()
                End If

                res = True

            Catch ex As Exception
                m_Ex = ex
                If m_Trans Is Nothing Then cmd.Connection.Close()
            End Try
        End If
        Return res
    End Function

    Shared Function VIExecuteImage1SQL(ByVal sql As String, ByVal typ As CommandType, ByVal photoOut() As Byte) As Boolean
        Dim cmd As SqlCommand
        Dim res As Boolean = False

        cmd = VISQLCommand()

        If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then

            Try
                Dim sqlParamR() As String
                Dim sqlParam() As String
                Dim sqlLength() As String
                Dim i, x As Integer
                Dim tsql As String = sql
                Dim sqlImage1 As String

                sqlParam = tsql.Split(New Char() {","c})
                sqlParamR = sqlParam(0).Split(New Char() {" "c})

                sql = sqlParamR(0).Trim()

                x = sqlParam.Length

                Dim int(x) As Integer

                int(0) = CInt(sqlParamR(1).Trim())


                cmd.CommandText = sql
                cmd.CommandType = CommandType.StoredProcedure

                Dim paramFaci As New SqlParameter("@FaciMapID", SqlDbType.Int)

                ' This parameter keeps the default input direction, so photoOut is sent to the
                ' procedure as its value.
                Dim paramImage As New SqlParameter("@ImageOut", SqlDbType.Image)

                paramFaci.Value = int(0)
                paramImage.Value = photoOut

                cmd.Parameters.Add(paramFaci)
                cmd.Parameters.Add(paramImage)


                cmd.ExecuteNonQuery()

                If m_Trans Is Nothing Then
                    cmd.Connection.Close()
                End If

                res = True

            Catch ex As Exception
                m_Ex = ex
                If m_Trans Is Nothing Then cmd.Connection.Close()
            End Try
        End If
        Return res
    End Function


    ''' <summary>
    ''' Runs a non-query and returns True on success. False means either that no connection could be
    ''' opened or that execution failed, with the error recorded in m_Ex.
    ''' </summary>
    Shared Function VIExecuteSQL(ByVal sql As String, Optional ByVal typ As CommandType = CommandType.Text, Optional ByVal connStr As String = "") As Boolean
        Dim cmd As SqlCommand
        Dim res As Boolean = False


        cmd = VISQLCommand(connStr)

        If cmd.Connection IsNot Nothing AndAlso cmd.Connection.State = ConnectionState.Open Then
            Try
                cmd.CommandText = sql
                cmd.CommandType = typ
                cmd.CommandType = CommandType.Text
                cmd.ExecuteNonQuery()
                If m_Trans Is Nothing Then
                    cmd.Connection.Close()
                End If
                res = True
            Catch ex As Exception
                m_Ex = ex
                If m_Trans Is Nothing Then cmd.Connection.Close()
            End Try
        End If
        Return res
    End Function

    ''' <summary>
    ''' Reads into a DataSet on its own connection, so it never joins the active transaction and
    ''' does not use the second connection string. On any failure it returns Nothing without
    ''' recording m_Ex.
    ''' </summary>
    Shared Function VIExecuteDateset(ByVal sql As String, ByVal tableName As String, Optional ByVal connStr As String = "") As System.Data.DataSet
        Dim myconn As New SqlConnection
        Dim strCon As String, encrCon As String

        ' Len treats Nothing as zero, so an omitted or null connection string falls back to the
        ' stored main string.
        If Len(connStr) = 0 Then
            If bEncrypt Then
                encrCon = Reg.VIGetRegistryValue("DataConnectionString")
                strCon = Crypto.DecryptString(encrCon)
            Else
                strCon = Reg.VIGetRegistryValue("DataConnectionString")
            End If
        Else
            strCon = connStr
        End If

        If Len(strCon) < 1 Then
            Return Nothing
        End If

        myconn.ConnectionString = strCon
        ' Create a dataset to hold the data from the SqlDataAdapter
        Try
            Dim CHANELcmd As New Data.SqlClient.SqlCommand(sql, _
                    myconn)
            Dim CHANELdata As New SqlDataAdapter
            CHANELdata.SelectCommand = CHANELcmd
            myconn.Open()
            Dim ds = New DataSet
            ' The result table is named tableName inside the new DataSet.
            CHANELdata.Fill(ds, tableName)
            myconn.Close()
            Return ds
        Catch ex As Exception
            myconn.Close()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens its own connection from strConn, outside any active transaction. On failure the result
    ''' is Nothing and m_Ex is set.
    ''' </summary>
    Shared Function VIExecuteReaderWithTimeout(ByVal strConn As String, ByVal sql As String) As SqlDataReader
        Dim conn As SqlConnection
        Dim cmd As SqlCommand
        Dim ret As SqlDataReader = Nothing

        cmd = New SqlCommand
        conn = New SqlConnection
        conn.ConnectionString = strConn
        Try
            conn.Open()
            cmd.CommandType = CommandType.Text
            cmd.Connection = conn


            cmd.CommandText = sql
            ' SingleRow asks the provider for the first row only. CloseConnection ties the
            ' connection's life to the returned reader, so the caller must close the reader.
            ret = cmd.ExecuteReader(CommandBehavior.SingleRow Or CommandBehavior.CloseConnection)
        Catch ex As Exception
            m_Ex = ex
            conn.Close()
        End Try

        Return ret
    End Function

    Shared Function VIExecuteReader(ByVal sql As String, Optional ByVal connStr As String = "") As SqlDataReader
        Dim cmd As SqlCommand
        Dim ret As SqlDataReader = Nothing

        cmd = VISQLCommand(connStr)

        ' Three seconds; a slower query fails and the result is Nothing.
        cmd.CommandTimeout = 3

        Try
            cmd.CommandText = sql
            ' Outside a transaction, closing the reader also closes its connection. Inside one,
            ' the shared connection stays open, and without multiple active result sets it accepts
            ' no other command until the reader is closed.
            ret = cmd.ExecuteReader(IIf(m_Trans Is Nothing, CommandBehavior.CloseConnection, CommandBehavior.Default))
        Catch ex As Exception
            m_Ex = ex
            If m_Trans Is Nothing AndAlso cmd.Connection IsNot Nothing Then cmd.Connection.Close()
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Never returns Nothing. The command has no connection when none could be opened, so callers
    ''' test cmd.Connection before use.
    ''' </summary>
    Public Shared Function VISQLCommand(Optional ByVal connStr As String = "") As SqlCommand
        Dim cmd As New SqlCommand
        Dim conn As SqlConnection

        If Not m_Trans Is Nothing Then
            cmd.Connection = m_Trans.Connection
            cmd.Transaction = m_Trans
        Else
            conn = VISQLConnection(connStr)

            If conn IsNot Nothing Then cmd.Connection = conn
        End If
        Return cmd
    End Function

    ''' <summary>
    ''' Returns an open connection or Nothing. An empty connStr selects the stored string for the
    ''' current mode. On Main_db, any failure to open, even of a caller-supplied string, is retried
    ''' once with ConnectionString2 on the same object; if that also fails, m_Ex holds the first
    ''' error, not the second.
    ''' </summary>
    Public Shared Function VISQLConnection(Optional ByVal connStr As String = "") As SqlConnection
        Dim strConn As String
        Dim conn As New SqlConnection
        Dim ret As SqlConnection = Nothing
        Dim exConnStr As Exception

        ' If reading or decrypting the stored string throws, the error goes to m_Ex. strConn then
        ' stays Nothing, which fails the check below, so the result is Nothing.
        Try
            If Len(connStr) = 0 Then
                If m_UseDB = DB_Mode.Main_db Then
                    connStr = ConnectionString
                Else
                    connStr = ConnectionString2
                End If
            End If

            strConn = connStr

        Catch ex As Exception

            m_Ex = ex

        End Try

        If strConn > "" Then
            conn.ConnectionString = strConn
            Try
                conn.Open()
                ret = conn
            Catch ex As Exception
                exConnStr = ex
                If m_UseDB = DB_Mode.Main_db Then

                    Try
                        conn.ConnectionString = ConnectionString2
                        conn.Open()
                        ret = conn
                    Catch ex1 As Exception
                        m_Ex = exConnStr

                    End Try

                End If
            End Try
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Does nothing; the class keeps only shared state.
    ''' </summary>
    Public Sub Dispose()

    End Sub
End Class
