' SQLite data access for the program. Shared overloads take a connection string, or fall back to
' one fixed database file in the working directory. Every overload hands its command to
' PrepareCommand, which opens the connection, binds the command and, if asked, starts a
' transaction. Non-query and scalar calls commit on success and roll back then rethrow on failure.
' Reader calls leave the connection for the returned reader to close, and DataSet calls close it
' when the fill ends. DBConnection and DBOperate instead share one long-lived instance connection,
' and they report errors through a message box and the Failed flag or a Nothing result rather than
' by throwing.
Imports System.Data.Common
Imports System.Data.SQLite

Public Class SQLiteHelper
    ''' <summary>
    ''' Set by DBConnection: True after the last open attempt failed, False otherwise.
    ''' </summary>
    Public Failed As Boolean
    ''' <summary>
    ''' Instance connection shared by DBConnection and DBOperate, and kept open between calls once
    ''' it is opened.
    ''' </summary>
    Public cnn As New SQLiteConnection
    ''' <summary>
    ''' Holds the connection string that DBConnection last applied to cnn.
    ''' </summary>
    Public strConnection As String
    ''' <summary>
    ''' Default connection string for the overloads without a connection-string argument. It is
    ''' fixed once per process from the working directory at first use, so a later change of
    ''' directory does not move it.
    ''' </summary>
    Private Shared dataSource As String = "data source = " & IO.Directory.GetCurrentDirectory & "/zxcm.db"
#Region "  基本方法"

#Region "ExecuteNonQuery"
    ''' <summary>
    ''' 对一个连接执行 Transact-SQL 语句并且返回收到影响的行数
    ''' </summary>        
    Public Shared Function ExecuteNonQuery(connectionString As String, cmd As SQLiteCommand) As Integer
        ' Stays 0 only if the command throws, and the exception is rethrown in that case, so
        ' callers never see this initial value.
        Dim val As Integer = 0
        ' In VB a Nothing string compares equal to "", so both null and empty connection strings
        ' are rejected here.
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")

        Using connection = New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            ' The caller's own command is rebound to a fresh connection and transaction, and its
            ' existing CommandType and CommandText are reused unchanged.
            Call PrepareCommand(cmd, connection, trans, True, cmd.CommandType, cmd.CommandText)
            Try
                val = cmd.ExecuteNonQuery()
                ' Commit runs only after the statement succeeded, so a failed statement leaves
                ' none of its writes behind.
                trans.Commit()
            Catch ex As Exception
                ' The transaction is undone before the original exception is passed on. The Using
                ' block then disposes the connection.
                trans.Rollback()
                Throw ex
            End Try
        End Using
        ' Read after the Using block has disposed the connection, so the count is all the caller
        ' gets back.
        Return val
    End Function

    ''' <summary>
    ''' Same flow as the overload above, but it builds a new command from the given text and type.
    ''' </summary>
    Public Shared Function ExecuteNonQuery(connectionString As String, commandText As String, commandType As CommandType) As Integer
        Dim val As Integer = 0
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        ' Create a new command object.
        Dim cmd As New SQLiteCommand()
        Using connection = New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, commandType, commandText)
            Try
                val = cmd.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    ''' <summary>
    ''' The parameters are appended to the new command before it runs, so placeholders in
    ''' commandText bind to them.
    ''' </summary>
    Public Shared Function ExecuteNonQuery(connectionString As String, commandText As String, commandType As CommandType, ParamArray cmdParms As SQLiteParameter()) As Integer
        Dim val As Integer = 0

        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim cmd As New SQLiteCommand()
        Using connection As New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, commandType, commandText, cmdParms)

            Try
                val = cmd.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    ''' <summary>
    ''' Runs text commands with parameters against the default database file from dataSource, with
    ''' no empty-text check.
    ''' </summary>
    Public Shared Function ExecuteNonQuery(commandText As String, ParamArray cmdParms As SQLiteParameter()) As Integer
        Dim val As Integer = 0
        Dim cmd As New SQLiteCommand()
        Using connection As New SQLiteConnection(dataSource)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, CommandType.Text, commandText, cmdParms)

            Try
                val = cmd.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    Public Shared Function ExecuteNonQuery(commandText As String) As Integer
        Dim val As Integer = 0
        Dim cmd As New SQLiteCommand()
        Using connection As New SQLiteConnection(dataSource)
            Dim trans As SQLiteTransaction = Nothing
            ' An explicit Nothing reaches PrepareCommand as a null array, which its null check
            ' skips.
            Call PrepareCommand(cmd, connection, trans, True, CommandType.Text, commandText, Nothing)

            Try
                val = cmd.ExecuteNonQuery()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

#End Region


#Region "ExecuteScalar"
    Public Shared Function ExecuteScalar(connectionString As String, cmd As SQLiteCommand) As Object
        ' Runs in its own committed transaction like ExecuteNonQuery. The result is the first
        ' column of the first row as an untyped Object, so callers convert it.
        Dim val As Object = 0
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")

        Using connection = New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            ' As with ExecuteNonQuery, the passed command keeps its type and text but gets a new
            ' connection and transaction.
            Call PrepareCommand(cmd, connection, trans, True, cmd.CommandType, cmd.CommandText)
            Try
                val = cmd.ExecuteScalar()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    Public Shared Function ExecuteScalar(connectionString As String, commandText As String, commandType As CommandType) As Object
        Dim val As Object = 0
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim cmd = New SQLiteCommand()
        Using connection = New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, commandType, commandText)
            Try
                val = cmd.ExecuteScalar()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    ''' <summary>
    ''' Text command against the default database file, with no parameters.
    ''' </summary>
    Public Shared Function ExecuteScalar(commandText As String) As Object
        Dim val As Object = 0
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim cmd As New SQLiteCommand()
        Using connection As New SQLiteConnection(dataSource)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, CommandType.Text, commandText)
            Try
                val = cmd.ExecuteScalar()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    Public Shared Function ExecuteScalar(connectionString As String, commandText As String, commandType As CommandType, ParamArray cmdParms As SQLiteParameter()) As Object
        Dim val As Object = 0
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim cmd = New SQLiteCommand()
        Using connection As New SQLiteConnection(connectionString)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, commandType, commandText, cmdParms)
            Try
                val = cmd.ExecuteScalar()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function

    ''' <summary>
    ''' Default database file with an explicit command type and parameters.
    ''' </summary>
    Public Shared Function ExecuteScalar(commandText As String, commandType As CommandType, ParamArray cmdParms As SQLiteParameter()) As Object
        Dim val As Object = 0
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim cmd As New SQLiteCommand()
        Using connection As New SQLiteConnection(dataSource)
            Dim trans As SQLiteTransaction = Nothing
            Call PrepareCommand(cmd, connection, trans, True, commandType, commandText, cmdParms)
            Try
                val = cmd.ExecuteScalar()
                trans.Commit()
            Catch ex As Exception
                trans.Rollback()
                Throw ex
            End Try
        End Using
        Return val
    End Function
#End Region


#Region "ExecuteReader"

    ''' <summary>
    ''' The connection opened here is closed by this method only when the command fails. Otherwise
    ''' it closes when the caller closes or disposes the returned reader, through
    ''' CommandBehavior.CloseConnection. No transaction is used.
    ''' </summary>
    Public Shared Function ExecuteReader(connectionString As String, cmd As SQLiteCommand) As DbDataReader
        Dim rdr As DbDataReader = Nothing
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")

        ' Not wrapped in Using, because the returned reader must keep this connection open until
        ' the caller has finished reading.
        Dim connection = New SQLiteConnection(connectionString)
        Dim trans As SQLiteTransaction = Nothing
        ' False means no transaction, so the reader reads outside any explicit transaction.
        Call PrepareCommand(cmd, connection, trans, False, cmd.CommandType, cmd.CommandText)
        Try
            ' CloseConnection ties the connection's lifetime to the reader: closing or disposing
            ' the reader closes the connection.
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            ' On failure no reader exists to close the connection, so it is closed here before
            ' rethrowing.
            connection.Close()
            Throw ex
        End Try
        ' The caller must dispose this reader, or the connection stays open.
        Return rdr
    End Function

    Public Shared Function ExecuteReader(connectionString As String, commandText As String, commandType As CommandType) As DbDataReader
        Dim rdr As DbDataReader = Nothing
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim connection = New SQLiteConnection(connectionString)
        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, commandType, commandText)
        Try
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            connection.Close()
            Throw ex
        End Try
        Return rdr
    End Function


    ''' <summary>
    ''' Parameterised variant; the parameters are bound before the reader opens.
    ''' </summary>
    Public Shared Function ExecuteReader(connectionString As String, commandText As String, commandType As CommandType, ParamArray cmdParms As SQLiteParameter()) As DbDataReader
        Dim rdr As DbDataReader = Nothing
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim connection = New SQLiteConnection(connectionString)
        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, commandType, commandText, cmdParms)
        Try
            rdr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            connection.Close()
            Throw ex
        End Try
        Return rdr
    End Function

#End Region


#Region "ExecuteDataSet"
    ''' <summary>
    ''' Fills a DataSet with one table per result set. The connection is opened in PrepareCommand,
    ''' and the Finally block closes it whether the fill succeeds or throws.
    ''' </summary>
    Public Shared Function ExecuteDataSet(connectionString As String, cmd As SQLiteCommand) As DataSet
        Dim ds = New DataSet()
        Dim connection = New SQLiteConnection(connectionString)
        Dim trans As SQLiteTransaction = Nothing
        ' No transaction: the fill only reads.
        Call PrepareCommand(cmd, connection, trans, False, cmd.CommandType, cmd.CommandText)
        Try
            Dim da As New SQLiteDataAdapter(cmd)
            ' The connection is already open here, so Fill leaves it open, which is why the
            ' Finally block below closes it.
            da.Fill(ds)
        Catch ex As Exception
            Throw ex
        Finally
            ' Goes through the command's Connection property, which PrepareCommand set to the
            ' connection created above.
            If cmd.Connection IsNot Nothing Then
                If cmd.Connection.State = ConnectionState.Open Then cmd.Connection.Close()
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Same as the overload above, but builds its own command and checks both strings first.
    ''' </summary>
    Public Shared Function ExecuteDataSet(connectionString As String, commandText As String, commandType As CommandType) As DataSet
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim ds = New DataSet()
        Dim connection = New SQLiteConnection(connectionString)
        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, commandType, commandText)
        Try
            Dim da = New SQLiteDataAdapter(cmd)
            da.Fill(ds)
        Catch ex As Exception
            Throw ex
        Finally
            If connection IsNot Nothing Then
                If connection.State = ConnectionState.Open Then connection.Close()
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Always treats commandText as plain SQL text.
    ''' </summary>
    Public Shared Function ExecuteDataSet(connectionString As String, commandText As String) As DataSet
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim ds = New DataSet()
        Dim connection As New SQLiteConnection
        ' Assigning the string after construction has the same effect as passing it to the
        ' constructor in the other overloads.
        connection.ConnectionString = connectionString

        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, CommandType.Text, commandText)
        Try
            Dim da = New SQLiteDataAdapter(cmd)
            da.Fill(ds)
        Catch ex As Exception
            Throw ex
        Finally
            If connection IsNot Nothing Then
                If connection.State = ConnectionState.Open Then connection.Close()
            End If
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Plain-text fill against the default database file, with no empty-text check.
    ''' </summary>
    Public Shared Function ExecuteDataSet(commandText As String) As DataSet
        Dim ds = New DataSet()
        Dim connection As New SQLiteConnection
        connection.ConnectionString = dataSource
        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, CommandType.Text, commandText)
        Try
            Dim da = New SQLiteDataAdapter(cmd)
            da.Fill(ds)
        Catch ex As Exception
            Throw ex
        Finally
            If connection IsNot Nothing Then
                If connection.State = ConnectionState.Open Then connection.Close()
            End If
        End Try
        Return ds
    End Function


    ''' <summary>
    ''' Parameterised fill; the parameters are bound to the new command before the adapter runs it.
    ''' </summary>
    Public Shared Function ExecuteDataSet(connectionString As String, commandText As String, commandType As CommandType, ParamArray cmdParms As SQLiteParameter()) As DataSet
        If connectionString = "" Then Throw New ArgumentNullException("connectionString")
        If commandText = "" Then Throw New ArgumentNullException("commandText")

        Dim ds = New DataSet()
        Dim connection = New SQLiteConnection(connectionString)
        Dim cmd = New SQLiteCommand()
        Dim trans As SQLiteTransaction = Nothing
        Call PrepareCommand(cmd, connection, trans, False, commandType, commandText, cmdParms)
        Try
            Dim da = New SQLiteDataAdapter(cmd)
            da.Fill(ds)
        Catch ex As Exception
            Throw ex
        Finally
            If connection IsNot Nothing Then
                If connection.State = ConnectionState.Open Then connection.Close()
            End If
        End Try
        Return ds
    End Function
#End Region

#End Region


#Region "数据操作方法"

#Region "数据查询"
    ''' <summary>
    ''' Returns one page of rows and, through recordOut, the total row count. tableName, strColumns,
    ''' strWhere and strOrder are pasted into the SQL as given, so strWhere and strOrder must be
    ''' non-empty SQL fragments (for example "1=1" and "id").
    ''' </summary>
    Public Shared Function SelectPaging(connString As String, tableName As String, strColumns As String, strWhere As String, strOrder As String, pageSize As Integer, currentIndex As Integer, ByRef recordOut As Integer) As DataTable
        Dim dt As New DataTable
        ' recordOut is the count of the rows strWhere selects. The count runs on its own connection
        ' before the page query.
        recordOut = Convert.ToInt32(SQLiteHelper.ExecuteScalar(connString, "select count(*) from " & tableName & " where " & strWhere, CommandType.Text))
        ' Placeholders in order: columns, table, filter, sort, page size, row offset.
        Dim strSQL = ("select {0} from {1} where {2} order by {3} limit {4} offset {5} ")
        ' Page numbers start at 1. For example, pageSize 20 and currentIndex 3 give offset 40, so
        ' the page holds rows 41 to 60; currentIndex 1 gives offset 0.
        Dim count = (currentIndex - 1) * pageSize
        Dim query As String = String.Format(strSQL, strColumns, tableName, strWhere, strOrder, pageSize.ToString(), count.ToString())
        ' Disposing the reader at the end of Using also closes the connection ExecuteReader
        ' opened, through CloseConnection.
        Using reader As DbDataReader = SQLiteHelper.ExecuteReader(connString, query, CommandType.Text)
            If reader IsNot Nothing Then
                ' Load takes the column schema from the reader, so the table's columns match
                ' strColumns.
                dt.Load(reader)
            End If
        End Using
        Return dt

    End Function
#End Region

#End Region


#Region "私有方法"

    ''' <summary>
    ''' Shared setup for every static call. It opens the connection if needed, binds the command to
    ''' it and optionally starts a transaction, which goes back through the ByRef trans so the
    ''' caller can commit or roll it back.
    ''' </summary>
    Private Shared Sub PrepareCommand(cmd As SQLiteCommand, conn As SQLiteConnection, ByRef trans As SQLiteTransaction, useTrans As Boolean, cmdType As CommandType, cmdText As String, ParamArray cmdParms As SQLiteParameter())
        ' Opening only when not already open lets a caller pass in a connection that is already
        ' open.
        If conn.State <> ConnectionState.Open Then
            conn.Open()
        End If
        cmd.Connection = conn
        cmd.CommandText = cmdText
        If useTrans Then
            ' ReadCommitted isolation, started on the same connection the command uses.
            trans = conn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The command must carry the transaction explicitly for its statement to run inside
            ' it.
            cmd.Transaction = trans
        End If
        cmd.CommandType = cmdType
        ' Calls without parameters pass an empty array, and an explicit Nothing gives a null
        ' array. Both add nothing.
        If cmdParms IsNot Nothing Then
            For Each parm In cmdParms
                ' Parameters are added, not replaced, so a reused command object keeps any it
                ' already had.
                cmd.Parameters.Add(parm)
            Next
        End If
    End Sub
#End Region

#Region "数据库操作"
    ''' <summary>
    ''' Opens the shared instance connection cnn on the default database file. It must run before
    ''' DBOperate is used for queries, and it reports failure through Failed and a message box
    ''' instead of throwing.
    ''' </summary>
    Public Sub DBConnection()
        ' Any error while opening jumps to L0.
        On Error GoTo L0
        ' Reset first, so a successful call clears an earlier failure.
        Failed = False 'True表示连接已经失败
        strConnection = dataSource
        With cnn
            ' Only a Closed connection is reconfigured and opened. Any other state is left as it
            ' is, because the connection string cannot be changed while the connection is open.
            If .State = ConnectionState.Closed Then
                .ConnectionString = strConnection
                .Open()
            End If
        End With

        Exit Sub
' Error path: shows a message and records the failure.
L0:
        MsgBox("数据服务器连接失败，请与开发人员联系QQ:12345678！", vbInformation, "提示")
        Failed = True

    End Sub

    ''' <summary>
    ''' Runs one SQL string on the shared cnn. Statements whose first word is taken as a write or
    ''' schema command return Nothing, other statements return their rows as a DataTable, and any
    ''' error also returns Nothing after a message box.
    ''' </summary>
    Function DBOperate(ByVal SQLString As String) As DataTable
        Try
            ' dataSource is the fixed default string, so this check does not look at the SQL
            ' passed in.
            If dataSource = "" Then Throw New ArgumentNullException("connectionString")
            ' Bound to the shared instance connection, which keeps its state across calls.
            Dim tempCommand As New SQLiteCommand(SQLString, cnn)
            tempCommand.CommandType = CommandType.Text
            Dim strTemp() As String
            ' The first space-separated word is upper-cased and searched for in the keyword list.
            ' A nonzero position counts as True, so "update t set a=1" gives "UPDATE" and takes
            ' the non-query path, while "SELECT" is not found and falls through to the fill below.
            strTemp = SQLString.Split(" ")
            '如果是插入、更新、删除或创建一个表，则执行的操作为dataCommand.ExecuteNonQuery,并且返回一个空的DATATABLE
            If InStr("INSERT,DELETE,UPDATE,DROP,CREATE", strTemp(0).ToUpper) Then
                ' Opened on demand if DBConnection was not called or the connection was closed.
                If cnn.State <> ConnectionState.Open Then
                    cnn.Open()
                End If
                tempCommand.ExecuteNonQuery()
                ' Write and schema statements return no table, so callers cannot tell their
                ' success from a failure.
                DBOperate = Nothing
                Exit Function
            End If

            '选择相关记录操作，则返对应的TABLE
            Dim dsTemp As New DataSet
            Dim dataAdapter As New SQLiteDataAdapter
            ' The adapter's default name for the first result set, "Table", is mapped to "TEMP",
            ' which is the name used to fetch the result below.
            dataAdapter.TableMappings.Add("Table", "TEMP")
            dataAdapter.SelectCommand = tempCommand
            If cnn.State <> ConnectionState.Open Then
                cnn.Open()
            End If
            ' The connection is already open, so Fill leaves it open for the next call on cnn.
            dataAdapter.Fill(dsTemp)

            ' If the statement returns several result sets, only the first one, which was mapped
            ' to TEMP, is returned.
            DBOperate = dsTemp.Tables("TEMP")

        Catch
            ' Shows the error text instead of throwing, then takes the Nothing exit.
            MsgBox(Err.Description)
            GoTo L0
        End Try
        Exit Function
L0:
        ' The error path ends here with a Nothing result.
        DBOperate = Nothing
    End Function
#End Region

End Class
