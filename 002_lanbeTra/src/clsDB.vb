Option Strict Off
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.SQLite
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.OleDb

''' <summary>
''' Wraps ADO.NET access for five connection types: the common DbConnection base plus SqlClient,
''' SQLite, MySQL and OLE DB. Each operation has one overload per type. Every public operation opens
''' the passed connection through OpenConnection, does its work and closes it again, so callers hand
''' in a connection object and never keep it open between calls. Most errors are reported through
''' cGen.Msg and turned into False, Nothing, an empty table or an empty string rather than thrown.
''' Overloads are picked at compile time by the argument's declared type, so a provider connection
''' held in a DbConnection variable takes the DbConnection overloads.
''' </summary>
Public Class clsDB
    ''' <summary>
    ''' Connection string stamped onto every non-MySQL connection by OpenConnection. It must be set
    ''' before any call, because whatever string the connection object already carries is
    ''' overwritten on each open.
    ''' </summary>
    Dim ConnStr As String
    ''' <summary>
    ''' Read only by the MySqlConnection overload of OpenConnection. A MySqlConnection passed
    ''' through a DbConnection-typed variable reaches the DbConnection overload and receives
    ''' ConnectionString instead.
    ''' </summary>
    Dim mySQLConnStr As String
    Dim SrchConnStr As String
    ''' <summary>
    ''' Shared helper behind every error message (Msg) and every trimmed value (TrimQ). It is
    ''' created with the instance and is public, so callers can reach the same object.
    ''' </summary>
    Public cGen As New clsGen

    ''' <summary>
    ''' Setting this affects the next OpenConnection call in every non-MySQL overload. A connection
    ''' that is already open keeps its old string until it is reopened.
    ''' </summary>
    Public Property ConnectionString As String
        Get
            Return ConnStr
        End Get
        Set(value As String)
            ConnStr = value
        End Set
    End Property

    Public Property mySQLConnectionString As String
        Get
            Return mySQLConnStr
        End Get
        Set(value As String)
            mySQLConnStr = value
        End Set
    End Property

    Public Property SrchConnectionString As String
        Get
            Return SrchConnStr
        End Get
        Set(value As String)
            SrchConnStr = value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged as the request code of SQLConfigDataSource in RegDSN. 1 to 3 add, configure
    ''' and remove a user DSN, and 4 to 6 do the same for a system DSN, following the ODBC
    ''' installer's request numbering.
    ''' </summary>
    Public Enum DSN_Action As Integer
        ODBC_USER_DSN = 1
        ODBC_CONFIG_DSN = 2
        ODBC_REMOVE_USER_DSN = 3
        ODBC_SYSTEM_DSN = 4
        ODBC_CONFIG_SYS_DSN = 5
        ODBC_REMOVE_SYS_DSN = 6
    End Enum
    Public Enum DSN_DBType As Integer
        ACCESS_DSN = 1
        SQL_DSN = 2
    End Enum

    ''' <summary>
    ''' Opens a connection whatever its current state. An open connection is closed first so its
    ''' connection string can be replaced, since providers reject a new ConnectionString on an open
    ''' connection. Returns True only when the connection ends up Open. A Nothing argument gives
    ''' False without a message, and any exception from setting the string or opening is shown
    ''' through cGen.Msg and gives False. All five overloads follow this pattern, and every public
    ''' method here depends on it.
    ''' </summary>
    Private Function OpenConnection(ByVal sConn As DbConnection) As Boolean
        Try
            If sConn IsNot Nothing Then
                If sConn.State = ConnectionState.Open Then
                    CloseConnection(sConn)
                End If

                ' The class-level string replaces whatever the caller put on the connection, so
                ' the object passed in only needs to be of the right provider type.
                sConn.ConnectionString = ConnectionString
                sConn.Open()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If Not sConn Is Nothing Then
            Return sConn.State = ConnectionState.Open
        End If

        Return False
    End Function

    ''' <summary>
    ''' SqlClient variant with identical behaviour, also using ConnectionString.
    ''' </summary>
    Private Function OpenConnection(ByVal sConn As SqlConnection) As Boolean
        Try
            If sConn IsNot Nothing Then
                If sConn.State = ConnectionState.Open Then
                    CloseConnection(sConn)
                End If

                sConn.ConnectionString = ConnectionString
                sConn.Open()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If Not sConn Is Nothing Then
            Return sConn.State = ConnectionState.Open
        End If

        Return False
    End Function

    ''' <summary>
    ''' SQLite variant. It also takes ConnectionString, so SQLite and the other non-MySQL providers
    ''' share that single property on one instance.
    ''' </summary>
    Private Function OpenConnection(ByVal sConn As SQLiteConnection) As Boolean
        Try
            If Not sConn Is Nothing Then
                If sConn.State = ConnectionState.Open Then
                    CloseConnection(sConn)
                End If

                sConn.ConnectionString = ConnectionString
                sConn.Open()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If Not sConn Is Nothing Then
            Return sConn.State = ConnectionState.Open
        End If

        Return False
    End Function

    ''' <summary>
    ''' OLE DB variant with the same steps and the same shared ConnectionString.
    ''' </summary>
    Private Function OpenConnection(ByVal sConn As OleDbConnection) As Boolean
        Try
            If Not sConn Is Nothing Then
                If sConn.State = ConnectionState.Open Then
                    CloseConnection(sConn)
                End If

                sConn.ConnectionString = ConnectionString
                sConn.Open()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If Not sConn Is Nothing Then
            Return sConn.State = ConnectionState.Open
        End If

        Return False
    End Function

    ''' <summary>
    ''' The only variant that reads mySQLConnectionString, so one instance can hold a MySQL string
    ''' alongside one string for another provider.
    ''' </summary>
    Private Function OpenConnection(ByVal sConn As MySqlConnection) As Boolean
        Try
            If Not sConn Is Nothing Then
                If sConn.State = ConnectionState.Open Then
                    CloseConnection(sConn)
                End If

                sConn.ConnectionString = mySQLConnectionString
                sConn.Open()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If Not (sConn Is Nothing) Then
            Return sConn.State = ConnectionState.Open
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Closes only when the state is exactly Open, so a connection that is Connecting, Broken or
    ''' already Closed is left as it is. Returns True when the connection ends Closed and True for
    ''' Nothing. An exception from Close is shown, and the state afterwards decides the result.
    ''' </summary>
    Private Function CloseConnection(ByVal sConn As DbConnection) As Boolean
        Try
            If sConn IsNot Nothing Then
                If sConn.State = ConnectionState.Open Then
                    sConn.Close()
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If sConn IsNot Nothing Then
            Return sConn.State = ConnectionState.Closed
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' MySQL variant with the same rules, including True for Nothing.
    ''' </summary>
    Private Function CloseConnection(ByVal sConn As MySqlConnection) As Boolean
        Try
            If sConn IsNot Nothing Then
                If sConn.State = ConnectionState.Open Then
                    sConn.Close()
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If sConn IsNot Nothing Then
            Return sConn.State = ConnectionState.Closed
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' SQLite variant with the same rules, including True for Nothing.
    ''' </summary>
    Private Function CloseConnection(ByVal sConn As SQLiteConnection) As Boolean
        Try
            If sConn IsNot Nothing Then
                If sConn.State = ConnectionState.Open Then
                    sConn.Close()
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        If sConn IsNot Nothing Then
            Return sConn.State = ConnectionState.Closed
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Unlike the DbConnection, MySQL and SQLite variants, this one reads sConn.State directly, so
    ''' it expects a real connection object rather than Nothing.
    ''' </summary>
    Private Function CloseConnection(ByVal sConn As SqlConnection) As Boolean
        Try
            If sConn.State = ConnectionState.Open Then
                sConn.Close()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sConn.State = ConnectionState.Closed
    End Function

    ''' <summary>
    ''' Same precondition as the SqlClient variant: sConn must be a real OleDbConnection.
    ''' </summary>
    Private Function CloseConnection(ByVal sConn As OleDbConnection) As Boolean
        Try
            If sConn.State = ConnectionState.Open Then
                sConn.Close()
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sConn.State = ConnectionState.Closed
    End Function

    ''' <summary>
    ''' Runs a statement that returns no result set (INSERT, UPDATE, DELETE or DDL) and reports only
    ''' whether it ran without an exception. The row count from ExecuteNonQuery is discarded, so an
    ''' UPDATE matching no rows still returns True. The Finally block closes the connection on every
    ''' path, including the early Return False when opening fails. Errors are always shown, unlike
    ''' in UpdateDB, which can suppress them.
    ''' </summary>
    Public Function ExecuteQuery(sSQL As String, ByVal sConn As DbConnection) As Boolean
        Try
            If Not OpenConnection(sConn) Then
                Return False
            End If
            ' The command comes from the connection's own CreateCommand, so this overload works
            ' with any provider derived from DbConnection.
            Dim cmd1 As DbCommand = sConn.CreateCommand()
            cmd1.Connection = sConn
            cmd1.CommandText = sSQL
            cmd1.ExecuteNonQuery()
            cmd1 = Nothing
            Return True
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
            Return False
        Finally
            CloseConnection(sConn)
        End Try
    End Function

    ''' <summary>
    ''' SqlClient variant. The statement runs as plain text with no parameters, so any values must
    ''' already be written into sSQL.
    ''' </summary>
    Public Function ExecuteQuery(sSQL As String, ByVal sConn As SqlConnection) As Boolean
        Try
            If Not OpenConnection(sConn) Then
                Return False
            End If
            Dim cmd1 As New SqlCommand
            cmd1.Connection = sConn
            cmd1.CommandText = sSQL
            cmd1.ExecuteNonQuery()
            cmd1 = Nothing
            Return True
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
            Return False
        Finally
            CloseConnection(sConn)
        End Try
    End Function

    ''' <summary>
    ''' SQLite variant with the same contract: True on success, and False after an open failure or
    ''' after an exception that has been shown.
    ''' </summary>
    Public Function ExecuteQuery(sSQL As String, ByVal sConn As SQLiteConnection) As Boolean
        Try
            If Not OpenConnection(sConn) Then
                Return False
            End If
            Dim cmd1 As New SQLiteCommand
            cmd1.Connection = sConn
            cmd1.CommandText = sSQL
            cmd1.ExecuteNonQuery()
            cmd1 = Nothing
            Return True
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
            Return False
        Finally
            CloseConnection(sConn)
        End Try
    End Function

    ''' <summary>
    ''' MySQL variant. It opens with mySQLConnectionString through its own OpenConnection overload.
    ''' </summary>
    Public Function ExecuteQuery(sSQL As String, ByVal sConn As MySqlConnection) As Boolean
        Try
            If Not OpenConnection(sConn) Then
                Return False
            End If
            Dim cmd1 As New MySqlCommand
            cmd1.Connection = sConn
            cmd1.CommandText = sSQL
            cmd1.ExecuteNonQuery()
            cmd1 = Nothing
            Return True
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
            Return False
        Finally
            CloseConnection(sConn)
        End Try
    End Function
    ''' <summary>
    ''' OLE DB variant. RecInsert and RecDelete for OleDbConnection reach the database through here.
    ''' </summary>
    Public Function ExecuteQuery(sSQL As String, ByVal sConn As OleDbConnection) As Boolean
        Try
            If Not OpenConnection(sConn) Then
                Return False
            End If
            Dim cmd1 As New OleDbCommand
            cmd1.Connection = sConn
            cmd1.CommandText = sSQL
            cmd1.ExecuteNonQuery()
            cmd1 = Nothing
            Return True
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
            Return False
        Finally
            CloseConnection(sConn)
        End Try
    End Function

    ''' <summary>
    ''' Executes a non-query statement like ExecuteQuery, but returns nothing and can stay silent.
    ''' blnMsg False suppresses messages for unexpected errors, and some expected failures are
    ''' always swallowed. Here, an OleDbException with one of the three listed error codes is
    ''' dropped without a message. So is any exception whose message mentions an existing object, a
    ''' missing table, column or view, a duplicate column, or a syntax error. Schema statements such
    ''' as CREATE, DROP or ALTER can therefore be repeated without first checking whether they
    ''' already took effect.
    ''' </summary>
    Public Sub UpdateDB(SrcSQL As String, ByVal sConn As DbConnection,
                        Optional blnMsg As Boolean = True)
        Dim cmd2 As DbCommand = Nothing
        Try
            If Not OpenConnection(sConn) Then
                Exit Sub
            End If
            cmd2 = sConn.CreateCommand()
            cmd2.CommandType = CommandType.Text
            cmd2.CommandText = SrcSQL
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()
        Catch ex As OleDbException
            ' The first two Case branches have empty bodies, and Visual Basic does not fall
            ' through, so those codes leave the Catch with nothing done. The third clears the
            ' command and exits. All three end silently, and Finally still closes the connection.
            Select Case ex.ErrorCode
                Case -2147217900
                Case -2147217887
                Case -2147217865
                    cmd2 = Nothing
                    Exit Sub
                Case Else
                    cmd2 = Nothing
                    If blnMsg Then
                        cGen.Msg(ex.Message, False, False, "")
                    End If
            End Select
        Catch ex As Exception When System.Text.RegularExpressions.Regex.IsMatch(ex.Message, "already exists|no such (table|column|view)|duplicate column|syntax error", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' Exceptions from other providers are matched by message text, ignoring case. For
            ' example, a message containing "no such table" or "Duplicate column name" matches and
            ' is ignored even when blnMsg is True.
            cmd2 = Nothing
        Catch ex As Exception
            ' Any other failure is shown only when blnMsg is True.
            cmd2 = Nothing
            If blnMsg Then
                cGen.Msg(ex.Message, False, False, "")
            End If
        Finally
            CloseConnection(sConn)
        End Try
    End Sub

    ''' <summary>
    ''' OLE DB overload. The same three OleDbException codes end silently, and every other
    ''' OleDbException or general exception is shown only when blnMsg is True. There is no
    ''' message-text filter, so fewer failures are ignored than in the DbConnection overload.
    ''' </summary>
    Public Sub UpdateDB(SrcSQL As String, ByVal sConn As OleDbConnection,
                             Optional blnMsg As Boolean = True)
        Dim cmd2 As OleDbCommand = Nothing
        Try
            If Not OpenConnection(sConn) Then
                Exit Sub
            End If
            ' The command is built directly from the text and the connection, and CommandType
            ' keeps its default of Text.
            cmd2 = New OleDbCommand(SrcSQL, sConn)
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147217900
                Case -2147217887
                Case -2147217865
                    cmd2 = Nothing
                    Exit Sub
                Case Else
                    cmd2 = Nothing
                    If blnMsg Then
                        cGen.Msg(ex.Message, False, False, "")
                    End If
            End Select
        Catch ex As Exception
            cmd2 = Nothing
            If blnMsg Then
                cGen.Msg(ex.Message, False, False, "")
            End If
        Finally
            CloseConnection(sConn)
        End Try
    End Sub

    ''' <summary>
    ''' SQLite overload. The OleDbException clause matches only OLE DB exceptions, so SQLite errors
    ''' reach the general clause and are shown whenever blnMsg is True. That includes "already
    ''' exists" messages, which the DbConnection overload would ignore.
    ''' </summary>
    Public Sub UpdateDB(SrcSQL As String, ByVal sConn As SQLiteConnection,
                             Optional blnMsg As Boolean = True)
        Dim cmd2 As SQLiteCommand = Nothing
        Try
            If Not OpenConnection(sConn) Then
                Exit Sub
            End If
            cmd2 = New SQLiteCommand(SrcSQL, sConn)
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()
        Catch ex As OleDbException
            Select Case ex.ErrorCode
                Case -2147217900
                Case -2147217887
                Case -2147217865
                    cmd2 = Nothing
                    Exit Sub
                Case Else
                    cmd2 = Nothing
                    If blnMsg Then
                        cGen.Msg(ex.Message, False, False, "")
                    End If
            End Select
        Catch ex As Exception
            cmd2 = Nothing
            If blnMsg Then
                cGen.Msg(ex.Message, False, False, "")
            End If
        Finally
            CloseConnection(sConn)
        End Try
    End Sub

    ''' <summary>
    ''' SqlClient overload. SqlException numbers 2705, 2714, 4902, 4924 and 1781 end silently
    ''' whatever blnMsg is, and other SqlExceptions are shown when blnMsg is True. CreateProc for
    ''' SqlConnection calls this with blnMsg False for its drop step, so any failure of that drop
    ''' stays silent.
    ''' </summary>
    Public Sub UpdateDB(SrcSQL As String, ByVal sConn As SqlConnection, Optional blnMsg As Boolean = True)
        Dim cmd2 As SqlCommand = Nothing
        Try
            If Not OpenConnection(sConn) Then
                Exit Sub
            End If
            cmd2 = New SqlCommand(SrcSQL, sConn)
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()
        Catch ex As SqlException
            ' Number holds the error number reported by the server, not the HRESULT-style
            ' ErrorCode that the OLE DB branches test.
            Select Case ex.Number
                Case 2705, 2714, 4902, 4924
                Case 1781
                    cmd2 = Nothing
                    Exit Sub
                Case Else
                    cmd2 = Nothing
                    If blnMsg Then
                        cGen.Msg(ex.Message, False, True, "")
                    End If
            End Select
        Catch ex As Exception
            cmd2 = Nothing
            If blnMsg Then
                cGen.Msg(ex.Message, False, False, "")
            End If
        Finally
            CloseConnection(sConn)
        End Try
    End Sub

    ''' <summary>
    ''' MySQL overload. Every MySqlException is shown when blnMsg is True and ignored otherwise,
    ''' with no list of tolerated errors. Repeated DDL through a MySqlConnection therefore reports
    ''' each failure unless blnMsg is False.
    ''' </summary>
    Public Sub UpdateDB(SrcSQL As String, ByVal sConn As MySqlConnection,
                            Optional blnMsg As Boolean = True)
        Dim cmd2 As MySqlCommand = Nothing
        Try
            If Not OpenConnection(sConn) Then
                Exit Sub
            End If
            cmd2 = New MySqlCommand(SrcSQL, sConn)
            cmd2.ExecuteNonQuery()
            cmd2.Dispose()
        Catch ex As MySqlException
            If blnMsg Then cGen.Msg(ex.Message, False, True, "")
        Catch ex As Exception
            cmd2 = Nothing
            If blnMsg Then
                cGen.Msg(ex.Message, False, False, "")
            End If
        Finally
            CloseConnection(sConn)
        End Try
    End Sub

#Region "GetValueAt"
    ''' <summary>
    ''' Returns one value from the first row of sSQL's result, passed through cGen.TrimQ. It reads
    ''' column 0 when sSelField is empty, otherwise the column of that name. Returns Nothing when
    ''' the query yields no rows or the connection cannot be opened. A named column missing from the
    ''' result raises inside the Try, is shown, and also gives Nothing. Only the first row is read
    ''' although FillData loads them all, so the query should be narrowed to the row wanted.
    ''' </summary>
    Public Function GetValueAt(sConn As DbConnection, sSQL As String, Optional sSelField As String = "") As Object
        Dim dTable As DataTable
        Dim o As Object = Nothing

        Try
            ' FillData opens and closes the connection itself, so this method never touches sConn
            ' directly.
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    If sSelField = "" Then
                        o = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                    Else
                        o = cGen.TrimQ(dTable.Rows(0).Item(sSelField), False, True)
                    End If
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' SqlClient overload with the same rules. A query such as SELECT Name FROM Items WHERE
    ''' Code='0001' returns that Name, or Nothing when no row matches.
    ''' </summary>
    Public Function GetValueAt(sConn As SqlConnection, sSQL As String, Optional sSelField As String = "") As Object
        Dim dTable As DataTable
        Dim o As Object = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    If sSelField = "" Then
                        o = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                    Else
                        o = cGen.TrimQ(dTable.Rows(0).Item(sSelField), False, True)
                    End If
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' SQLite overload with the same first-row, first-or-named-column rule.
    ''' </summary>
    Public Function GetValueAt(sConn As SQLiteConnection, sSQL As String, Optional sSelField As String = "") As Object
        Dim dTable As DataTable
        Dim o As Object = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    If sSelField = "" Then
                        o = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                    Else
                        o = cGen.TrimQ(dTable.Rows(0).Item(sSelField), False, True)
                    End If
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' MySQL overload. FillData's MySQL overload opens with mySQLConnectionString.
    ''' </summary>
    Public Function GetValueAt(sConn As MySqlConnection, sSQL As String, Optional sSelField As String = "") As Object
        Dim dTable As DataTable
        Dim o As Object = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    If sSelField = "" Then
                        o = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                    Else
                        o = cGen.TrimQ(dTable.Rows(0).Item(sSelField), False, True)
                    End If
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function
    ''' <summary>
    ''' OLE DB overload with the same rules.
    ''' </summary>
    Public Function GetValueAt(sConn As OleDbConnection, sSQL As String, Optional sSelField As String = "") As Object
        Dim dTable As DataTable
        Dim o As Object = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    If sSelField = "" Then
                        o = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                    Else
                        o = cGen.TrimQ(dTable.Rows(0).Item(sSelField), False, True)
                    End If
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function
#End Region

#Region "GetRowValueAt"
    ''' <summary>
    ''' Returns the first row of sSQL's result as a DataRow, or Nothing when there are no rows or
    ''' the open fails. The row still belongs to the DataTable that FillData built, so it can be
    ''' read by column name or index after the connection has closed. Later rows are not returned.
    ''' </summary>
    Public Function GetRowValueAt(sSQL As String, sConn As SqlConnection) As DataRow
        Dim dTable As DataTable
        Dim o As DataRow = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    o = dTable.Rows(0)
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' SQLite overload with the same contract.
    ''' </summary>
    Public Function GetRowValueAt(sSQL As String, sConn As SQLiteConnection) As DataRow
        Dim dTable As DataTable
        Dim o As DataRow = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    o = dTable.Rows(0)
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' MySQL overload with the same contract.
    ''' </summary>
    Public Function GetRowValueAt(sSQL As String, sConn As MySqlConnection) As DataRow
        Dim dTable As DataTable
        Dim o As DataRow = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    o = dTable.Rows(0)
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' OLE DB overload with the same contract.
    ''' </summary>
    Public Function GetRowValueAt(sSQL As String, sConn As OleDbConnection) As DataRow
        Dim dTable As DataTable
        Dim o As DataRow = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    o = dTable.Rows(0)
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

    ''' <summary>
    ''' DbConnection overload, used when the connection is held as the base type.
    ''' </summary>
    Public Function GetRowValueAt(sSQL As String, sConn As DbConnection) As DataRow
        Dim dTable As DataTable
        Dim o As DataRow = Nothing

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    o = dTable.Rows(0)
                End If
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return o
    End Function

#End Region

    ''' <summary>
    ''' Builds the next sequential code. sSQL should return the current highest code in its first
    ''' column, for example SELECT MAX(Code) FROM Items. An empty result gives iDefault formatted
    ''' with sFormat; otherwise the result is the numeric value plus one. With the defaults, no rows
    ''' gives "0001", and a maximum of "0041" gives 41 + 1 = 42, formatted as "0042".
    ''' </summary>
    Public Function GenMaxCode(ByVal sConn As SqlConnection, sSQL As String,
                            Optional iDefault As Integer = 1,
                            Optional sFormat As String = "0000") As String
        Dim sCode As String = ""
        Dim sVal As String = ""
        Dim dTable As DataTable

        Try
            ' A failed query leaves FillData's table empty, and a failed open returns Nothing.
            ' Both count here as "no maximum yet" and are answered with iDefault, for example
            ' "0001".
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    sCode = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                End If
            End If

            If Trim(sCode) = "" Then
                sVal = Format(iDefault, sFormat)
            Else
                ' Val reads leading digits and stops at the first other character. So "12A"
                ' becomes 12 + 1, giving "0013", and "A12" becomes 0 + 1, giving "0001". The
                ' "0000" format sets only a minimum width, so 9999 + 1 gives "10000".
                sVal = Format(Val(sCode) + 1, sFormat)
            End If
        Catch ex As Exception
            ' An exception raised here, as opposed to inside FillData, is shown, and the method
            ' returns the empty string rather than a default code.
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sVal
    End Function

    ''' <summary>
    ''' SQLite overload of the same numbering rule.
    ''' </summary>
    Public Function GenMaxCode(ByVal sConn As SQLiteConnection, sSQL As String,
                            Optional iDefault As Integer = 1,
                            Optional sFormat As String = "0000") As String
        Dim sCode As String = ""
        Dim sVal As String = ""
        Dim dTable As DataTable

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    sCode = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                End If
            End If

            If Trim(sCode) = "" Then
                sVal = Format(iDefault, sFormat)
            Else
                sVal = Format(Val(sCode) + 1, sFormat)
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sVal
    End Function

    ''' <summary>
    ''' MySQL overload of the same numbering rule.
    ''' </summary>
    Public Function GenMaxCode(ByVal sConn As MySqlConnection, sSQL As String,
                            Optional iDefault As Integer = 1,
                            Optional sFormat As String = "0000") As String
        Dim sCode As String = ""
        Dim sVal As String = ""
        Dim dTable As DataTable

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    sCode = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                End If
            End If

            If Trim(sCode) = "" Then
                sVal = Format(iDefault, sFormat)
            Else
                sVal = Format(Val(sCode) + 1, sFormat)
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sVal
    End Function
    ''' <summary>
    ''' OLE DB overload of the same numbering rule.
    ''' </summary>
    Public Function GenMaxCode(ByVal sConn As OleDbConnection, sSQL As String,
                            Optional iDefault As Integer = 1,
                            Optional sFormat As String = "0000") As String
        Dim sCode As String = ""
        Dim sVal As String = ""
        Dim dTable As DataTable

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    sCode = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                End If
            End If

            If Trim(sCode) = "" Then
                sVal = Format(iDefault, sFormat)
            Else
                sVal = Format(Val(sCode) + 1, sFormat)
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sVal
    End Function
    ''' <summary>
    ''' DbConnection overload of the same numbering rule.
    ''' </summary>
    Public Function GenMaxCode(ByVal sConn As DbConnection, sSQL As String,
                            Optional iDefault As Integer = 1,
                            Optional sFormat As String = "0000") As String

        Dim sCode As String = ""
        Dim sVal As String = ""
        Dim dTable As DataTable

        Try
            dTable = FillData(sSQL, sConn)
            If dTable IsNot Nothing Then
                If dTable.Rows.Count > 0 Then
                    sCode = cGen.TrimQ(dTable.Rows(0).Item(0), False, True)
                End If
            End If

            If Trim(sCode) = "" Then
                sVal = Format(iDefault, sFormat)
            Else
                sVal = Format(Val(sCode) + 1, sFormat)
            End If
        Catch ex As Exception
            cGen.Msg(ex.Message, False, False, "")
        End Try

        Return sVal
    End Function

    ''' <summary>
    ''' Binds a list control to sSQL's rows. The control is passed as Object and reached by late
    ''' binding under Option Strict Off. DisplayMember is sFieldName, and ValueMember is
    ''' sFieldItemValue, or sFieldName again when that is blank. Any object exposing DataSource,
    ''' DisplayMember, ValueMember and Items, such as a Windows Forms ComboBox, works; a missing
    ''' member fails at run time. When the query returns no rows or cannot open, the control is
    ''' unbound and emptied instead.
    ''' </summary>
    Public Sub SetComboList(ByVal sConn As SqlConnection, ByVal sComboBox As Object,
                                ByVal sSQL As String, ByVal sFieldName As String,
                                Optional ByVal sFieldItemValue As String = "", Optional blnSelNew As Boolean = False)
        Dim dTable As DataTable
        dTable = FillData(sSQL, sConn)
        ' AndAlso stops before Rows.Count when FillData returned Nothing. A failed query gives an
        ' empty table and takes the same clearing branch.
        If dTable IsNot Nothing AndAlso dTable.Rows.Count > 0 Then
            sComboBox.DataSource = dTable
            sComboBox.DisplayMember = sFieldName
            sComboBox.ValueMember = IIf(Trim(sFieldItemValue) = "",
                                            sFieldName.ToString, sFieldItemValue.ToString)
        Else
            ' DataSource is cleared before Items.Clear because a bound list control does not allow
            ' its Items collection to be changed. Swapping these two lines would raise an
            ' exception.
            sComboBox.DataSource = Nothing
            sComboBox.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' DbConnection overload with the same binding rules.
    ''' </summary>
    Public Sub SetComboList(ByVal sConn As DbConnection, ByVal sComboBox As Object,
                                ByVal sSQL As String, ByVal sFieldName As String,
                                Optional ByVal sFieldItemValue As String = "", Optional blnSelNew As Boolean = False)
        Dim dTable As DataTable
        dTable = FillData(sSQL, sConn)
        If dTable IsNot Nothing AndAlso dTable.Rows.Count > 0 Then
            sComboBox.DataSource = dTable
            sComboBox.DisplayMember = sFieldName
            sComboBox.ValueMember = IIf(Trim(sFieldItemValue) = "",
                                            sFieldName.ToString, sFieldItemValue.ToString)
        Else
            sComboBox.DataSource = Nothing
            sComboBox.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' SQLite overload with the same binding rules.
    ''' </summary>
    Public Sub SetComboList(ByVal sConn As SQLiteConnection, ByVal sComboBox As Object,
                                ByVal sSQL As String, ByVal sFieldName As String,
                                Optional ByVal sFieldItemValue As String = "", Optional blnSelNew As Boolean = False)
        Dim dTable As DataTable
        dTable = FillData(sSQL, sConn)
        If dTable IsNot Nothing AndAlso dTable.Rows.Count > 0 Then
            sComboBox.DataSource = dTable
            sComboBox.DisplayMember = sFieldName
            sComboBox.ValueMember = IIf(Trim(sFieldItemValue) = "",
                                            sFieldName.ToString, sFieldItemValue.ToString)
        Else
            sComboBox.DataSource = Nothing
            sComboBox.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' MySQL overload with the same binding rules.
    ''' </summary>
    Public Sub SetComboList(ByVal sConn As MySqlConnection, ByVal sComboBox As Object,
                                ByVal sSQL As String, ByVal sFieldName As String,
                                Optional ByVal sFieldItemValue As String = "", Optional blnSelNew As Boolean = False)
        Dim dTable As DataTable
        dTable = FillData(sSQL, sConn)
        If dTable IsNot Nothing AndAlso dTable.Rows.Count > 0 Then
            sComboBox.DataSource = dTable
            sComboBox.DisplayMember = sFieldName
            sComboBox.ValueMember = IIf(Trim(sFieldItemValue) = "",
                                            sFieldName.ToString, sFieldItemValue.ToString)
        Else
            sComboBox.DataSource = Nothing
            sComboBox.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' OLE DB overload. It also unbinds before binding the new table.
    ''' </summary>
    Public Sub SetComboList(ByVal sConn As OleDbConnection, ByVal sComboBox As Object,
                                ByVal sSQL As String, ByVal sFieldName As String,
                                Optional ByVal sFieldItemValue As String = "", Optional blnSelNew As Boolean = False)
        Dim dTable As DataTable
        dTable = FillData(sSQL, sConn)
        If dTable IsNot Nothing AndAlso dTable.Rows.Count > 0 Then
            ' Unbinding first makes the control let go of the previous table before the new one is
            ' attached.
            sComboBox.DataSource = Nothing
            sComboBox.DataSource = dTable
            sComboBox.DisplayMember = sFieldName
            sComboBox.ValueMember = IIf(Trim(sFieldItemValue) = "",
                                            sFieldName.ToString, sFieldItemValue.ToString)
        Else
            sComboBox.DataSource = Nothing
            sComboBox.Items.Clear()
        End If
    End Sub

#Region "Datatable computations"
    ''' <summary>
    ''' Runs sSQL and returns its whole result as a new, disconnected DataTable. GetValueAt,
    ''' GetRowValueAt, GenMaxCode, SetComboList, RecordCount and FieldExists are all built on it. It
    ''' returns Nothing only when the connection cannot be opened. When the query itself fails it
    ''' returns the empty table, so a Nothing check cannot tell a failed query from an empty result.
    ''' bErrMsg False suppresses the message for query failures, but OpenConnection still shows its
    ''' own.
    ''' </summary>
    Public Function FillData(sSQL As String, ByVal sConn As MySqlConnection, Optional bErrMsg As Boolean = True) As DataTable
        Dim dTable As New DataTable
        Dim dr As MySqlDataReader
        Dim cmd As MySqlCommand

        Try
            If Not OpenConnection(sConn) Then
                Return Nothing
            End If
            cmd = New MySqlCommand(sSQL, sConn)
            dr = cmd.ExecuteReader
            ' DataTable.Load builds the columns from the reader's schema and then reads every row,
            ' so the table has its columns even when no row is returned.
            dTable.Load(dr)
            dr.Close()
        Catch ex As Exception
            If bErrMsg Then cGen.Msg(ex.Message, False, False, "")
        Finally
            ' Finally also runs after the early Return Nothing, so the connection is closed
            ' however the method leaves.
            CloseConnection(sConn)
        End Try

        Return dTable
    End Function

    ''' <summary>
    ''' DbConnection overload. The command comes from sConn.CreateCommand, so any provider works
    ''' through this path.
    ''' </summary>
    Public Function FillData(sSQL As String, ByVal sConn As DbConnection, Optional bErrMsg As Boolean = True) As DataTable
        Dim dTable As New DataTable
        Dim dr As DbDataReader
        Dim cmd As DbCommand = Nothing

        Try
            If Not OpenConnection(sConn) Then
                Return Nothing
            End If

            cmd = sConn.CreateCommand()
            cmd.CommandType = CommandType.Text
            cmd.CommandText = sSQL
            dr = cmd.ExecuteReader
            dTable.Load(dr)
            dr.Close()
        Catch ex As Exception
            If bErrMsg Then cGen.Msg(ex.Message, False, False, "")
        Finally
            CloseConnection(sConn)
        End Try

        Return dTable
    End Function

    ''' <summary>
    ''' SqlClient overload with the same return rules.
    ''' </summary>
    Public Function FillData(sSQL As String, ByVal sConn As SqlConnection, Optional bErrMsg As Boolean = True) As DataTable
        Dim dTable As New DataTable
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand

        Try
            If Not OpenConnection(sConn) Then
                Return Nothing
            End If
            cmd = New SqlCommand(sSQL, sConn)
            dr = cmd.ExecuteReader
            dTable.Load(dr)
            dr.Close()
        Catch ex As Exception
            If bErrMsg Then cGen.Msg(ex.Message, False, False, "")
        Finally
            CloseConnection(sConn)
        End Try

        Return dTable
    End Function

    ''' <summary>
    ''' SQLite overload with the same return rules.
    ''' </summary>
    Public Function FillData(sSQL As String, ByVal sConn As SQLiteConnection, Optional bErrMsg As Boolean = True) As DataTable
        Dim dTable As New DataTable
        Dim dr As SQLiteDataReader
        Dim cmd As SQLiteCommand

        Try
            If Not OpenConnection(sConn) Then
                Return Nothing
            End If
            cmd = New SQLiteCommand(sSQL, sConn)
            dr = cmd.ExecuteReader
            dTable.Load(dr)
            dr.Close()
        Catch ex As Exception
            If bErrMsg Then cGen.Msg(ex.Message, False, False, "")
        Finally
            CloseConnection(sConn)
        End Try

        Return dTable
    End Function

    ''' <summary>
    ''' OLE DB overload with the same return rules. FieldExists and FieldExists_SQL for OLE DB read
    ''' their column sets from this table.
    ''' </summary>
    Public Function FillData(sSQL As String, ByVal sConn As OleDbConnection, Optional bErrMsg As Boolean = True) As DataTable
        Dim dTable As New DataTable
        Dim dr As OleDbDataReader
        Dim cmd As OleDbCommand

        Try
            If Not OpenConnection(sConn) Then
                Return Nothing
            End If
            cmd = New OleDbCommand(sSQL, sConn)
            dr = cmd.ExecuteReader
            dTable.Load(dr)
            dr.Close()
        Catch ex As Exception
            If bErrMsg Then cGen.Msg(ex.Message, False, False, "")
        Finally
            CloseConnection(sConn)
        End Try

        Return dTable
    End Function
#End Region

    ''' <summary>
    ''' Counts rows by loading the whole result and reading Rows.Count, with FillData's messages
    ''' turned off. A query returning three rows gives 3. SELECT COUNT(*) FROM T returns a single
    ''' row and gives 1, so pass the row query, not a count query. A failed or unopenable query
    ''' gives 0.
    ''' </summary>
    Public Function RecordCount(sSQL As String, ByVal sConn As SqlConnection) As Long
        Dim ctr As Long = 0
        Dim dTable As New DataTable
        dTable = FillData(sSQL, sConn, False)

        If dTable IsNot Nothing Then ctr = dTable.Rows.Count
        ' The table is disposed once counted, and only the number leaves this method.
        If dTable IsNot Nothing Then dTable.Dispose()
        dTable = Nothing

        Return ctr
    End Function

    ''' <summary>
    ''' DbConnection overload of the same counting rule.
    ''' </summary>
    Public Function RecordCount(sSQL As String, ByVal sConn As DbConnection) As Long
        Dim ctr As Long = 0
        Dim dTable As New DataTable
        dTable = FillData(sSQL, sConn, False)

        If dTable IsNot Nothing Then ctr = dTable.Rows.Count
        If dTable IsNot Nothing Then dTable.Dispose()
        dTable = Nothing

        Return ctr
    End Function

    ''' <summary>
    ''' SQLite overload of the same counting rule.
    ''' </summary>
    Public Function RecordCount(sSQL As String, ByVal sConn As SQLiteConnection) As Long
        Dim ctr As Long = 0
        Dim dTable As New DataTable
        dTable = FillData(sSQL, sConn, False)

        If dTable IsNot Nothing Then ctr = dTable.Rows.Count
        If dTable IsNot Nothing Then dTable.Dispose()
        dTable = Nothing

        Return ctr
    End Function

    ''' <summary>
    ''' MySQL overload of the same counting rule.
    ''' </summary>
    Public Function RecordCount(sSQL As String, ByVal sConn As MySqlConnection) As Long
        Dim ctr As Long = 0
        Dim dTable As New DataTable
        dTable = FillData(sSQL, sConn, False)

        If dTable IsNot Nothing Then ctr = dTable.Rows.Count
        If dTable IsNot Nothing Then dTable.Dispose()
        dTable = Nothing

        Return ctr
    End Function

    ''' <summary>
    ''' OLE DB overload of the same counting rule.
    ''' </summary>
    Public Function RecordCount(sSQL As String, ByVal sConn As OleDbConnection) As Long
        Dim ctr As Long = 0
        Dim dTable As New DataTable
        dTable = FillData(sSQL, sConn, False)

        If dTable IsNot Nothing Then ctr = dTable.Rows.Count
        If dTable IsNot Nothing Then dTable.Dispose()
        dTable = Nothing

        Return ctr
    End Function

    ''' <summary>
    ''' True when sSQL returns at least one row. RecordCount answers 0 for a failed query, so an
    ''' error reads as "not found".
    ''' </summary>
    Public Function RecFound(sSQL As String, ByVal sConn As SqlConnection) As Boolean
        Return RecordCount(sSQL, sConn) > 0
    End Function

    ''' <summary>
    ''' DbConnection overload, with an error likewise reading as "not found".
    ''' </summary>
    Public Function RecFound(sSQL As String, ByVal sConn As DbConnection) As Boolean
        Return RecordCount(sSQL, sConn) > 0
    End Function

    ''' <summary>
    ''' SQLite overload with the same rule.
    ''' </summary>
    Public Function RecFound(sSQL As String, ByVal sConn As SQLiteConnection) As Boolean
        Return RecordCount(sSQL, sConn) > 0
    End Function

    ''' <summary>
    ''' MySQL overload with the same rule.
    ''' </summary>
    Public Function RecFound(sSQL As String, ByVal sConn As MySqlConnection) As Boolean
        Return RecordCount(sSQL, sConn) > 0
    End Function

    ''' <summary>
    ''' OLE DB overload with the same rule.
    ''' </summary>
    Public Function RecFound(sSQL As String, ByVal sConn As OleDbConnection) As Boolean
        Return RecordCount(sSQL, sConn) > 0
    End Function

#Region "Table Exists"
    ''' <summary>
    ''' Asks the provider's "Tables" schema collection whether a table named tblName exists. The
    ''' name goes in the third slot of a four-slot restriction array, and the other slots stay
    ''' Nothing so they do not narrow the match. The connection is opened first because GetSchema
    ''' needs an open connection, and it is closed afterwards. Exceptions from GetSchema are not
    ''' caught here and reach the caller.
    ''' </summary>
    Public Function TableExists(ByRef sConn As SqlConnection, ByVal tblName As String) As Boolean
        ' New String(3) declares an upper bound of 3, giving slots 0 to 3.
        Dim rest As String() = New String(3) {}
        rest(2) = tblName

        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim dataTable As DataTable
        Dim iCount As Long = 0

        dataTable = sConn.GetSchema("Tables", rest)
        If Not dataTable Is Nothing Then
            iCount = dataTable.Rows.Count
        End If
        CloseConnection(sConn)

        Return iCount > 0
    End Function

    ''' <summary>
    ''' DbConnection overload. Each provider defines its own Tables restrictions, so what the third
    ''' slot filters on is decided by that provider.
    ''' </summary>
    Public Function TableExists(ByRef sConn As DbConnection, ByVal tblName As String) As Boolean
        Dim rest As String() = New String(3) {}
        rest(2) = tblName

        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim dataTable As DataTable
        Dim iCount As Long = 0

        dataTable = sConn.GetSchema("Tables", rest)
        If Not dataTable Is Nothing Then
            iCount = dataTable.Rows.Count
        End If
        CloseConnection(sConn)

        Return iCount > 0
    End Function

    ''' <summary>
    ''' SQLite overload with the same four-slot restriction array.
    ''' </summary>
    Public Function TableExists(ByRef sConn As SQLiteConnection, ByVal tblName As String) As Boolean
        Dim rest As String() = New String(3) {}
        rest(2) = tblName

        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim dataTable As DataTable
        Dim iCount As Long = 0

        dataTable = sConn.GetSchema("Tables", rest)
        If Not dataTable Is Nothing Then
            iCount = dataTable.Rows.Count
        End If
        CloseConnection(sConn)

        Return iCount > 0
    End Function

    ''' <summary>
    ''' MySQL overload. It opens with mySQLConnectionString.
    ''' </summary>
    Public Function TableExists(ByRef sConn As MySqlConnection, ByVal tblName As String) As Boolean
        Dim rest As String() = New String(3) {}
        rest(2) = tblName

        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim dataTable As DataTable
        Dim iCount As Long = 0

        dataTable = sConn.GetSchema("Tables", rest)
        If Not dataTable Is Nothing Then
            iCount = dataTable.Rows.Count
        End If
        CloseConnection(sConn)

        Return iCount > 0
    End Function
    ''' <summary>
    ''' OLE DB overload. It takes sConn ByVal, unlike the other TableExists overloads, and otherwise
    ''' runs the same steps.
    ''' </summary>
    Public Function TableExists(ByVal sConn As OleDbConnection, ByVal tblName As String) As Boolean
        Dim rest As String() = New String(3) {}
        rest(2) = tblName

        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim dataTable As DataTable
        Dim iCount As Long = 0

        dataTable = sConn.GetSchema("Tables", rest)

        iCount = dataTable.Rows.Count

        CloseConnection(sConn)

        Return iCount > 0
    End Function
#End Region

#Region "FieldExists"
    ''' <summary>
    ''' Checks a column name against a DataTable already in memory, without touching the database.
    ''' </summary>
    Public Function FieldExists(ByVal dTable As DataTable, ByVal fldName As String) As Boolean
        Dim dc As DataColumnCollection = dTable.Columns
        Return dc.Contains(fldName)
    End Function

    ''' <summary>
    ''' Finds whether tblName has a column fldName by running SELECT * FROM tblName and inspecting
    ''' the loaded table's columns. A missing table makes FillData show its error and return an
    ''' empty table with no columns, so the answer is False. All rows are loaded just to learn the
    ''' columns, so the cost grows with the table. The opening call only tests that the connection
    ''' can open; FillData then closes, reopens and closes it itself.
    ''' </summary>
    Public Function FieldExists(ByVal sConn As OleDbConnection, ByVal tblName As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData("Select * from " & tblName, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' DbConnection overload of the same column check.
    ''' </summary>
    Public Function FieldExists(ByVal sConn As DbConnection, ByVal tblName As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData("Select * from " & tblName, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' SqlClient overload of the same column check.
    ''' </summary>
    Public Function FieldExists(ByVal sConn As SqlConnection, ByVal tblName As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData("Select * from " & tblName, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' SQLite overload of the same column check.
    ''' </summary>
    Public Function FieldExists(ByVal sConn As SQLiteConnection, ByVal tblName As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData("Select * from " & tblName, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' MySQL overload of the same column check.
    ''' </summary>
    Public Function FieldExists(ByVal sConn As MySqlConnection, ByVal tblName As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData("Select * from " & tblName, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' Works like FieldExists, but the caller supplies the whole query. For example, SELECT * FROM
    ''' Items WHERE 1=0 returns no rows yet still gives the table its columns through
    ''' DataTable.Load.
    ''' </summary>
    Public Function FieldExists_SQL(ByVal sConn As OleDbConnection, ByVal sSQL As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData(sSQL, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' MySQL overload of the query-based column check.
    ''' </summary>
    Public Function FieldExists_SQL(ByVal sConn As MySqlConnection, ByVal sSQL As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData(sSQL, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' SqlClient overload of the query-based column check.
    ''' </summary>
    Public Function FieldExists_SQL(ByVal sConn As SqlConnection, ByVal sSQL As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData(sSQL, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' DbConnection overload of the query-based column check.
    ''' </summary>
    Public Function FieldExists_SQL(ByVal sConn As DbConnection, ByVal sSQL As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData(sSQL, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

    ''' <summary>
    ''' SQLite overload of the query-based column check.
    ''' </summary>
    Public Function FieldExists_SQL(ByVal sConn As SQLiteConnection, ByVal sSQL As String, ByVal fldName As String) As Boolean
        If Not OpenConnection(sConn) Then
            Return False
        End If

        Dim oTable As New DataTable
        oTable = FillData(sSQL, sConn)
        Dim oFlds As DataColumnCollection = oTable.Columns

        Return oFlds.Contains(fldName)
    End Function

#End Region

#Region "Drop Table"
    ''' <summary>
    ''' Drops tblName by sending "Drop Table " plus the name to UpdateDB with messages on, so the
    ''' outcome follows that overload's error filtering, and nothing is returned. The name is
    ''' concatenated as given, so a name that needs quoting must already be quoted.
    ''' </summary>
    Public Sub DropTable_Query(ByVal sConn As SqlConnection, ByVal tblName As String)
        UpdateDB("Drop Table " & tblName, sConn)
    End Sub

    ''' <summary>
    ''' SQLite: errors such as a missing table are shown, since that UpdateDB overload has no
    ''' filter.
    ''' </summary>
    Public Sub DropTable_Query(ByVal sConn As SQLiteConnection, ByVal tblName As String)
        UpdateDB("Drop Table " & tblName, sConn)
    End Sub

    ''' <summary>
    ''' MySQL: every failure, including a missing table, is shown.
    ''' </summary>
    Public Sub DropTable_Query(ByVal sConn As MySqlConnection, ByVal tblName As String)
        UpdateDB("Drop Table " & tblName, sConn)
    End Sub

    ''' <summary>
    ''' OLE DB: the three listed OleDbException codes pass silently, and other failures are shown.
    ''' </summary>
    Public Sub DropTable_Query(ByVal sConn As OleDbConnection, ByVal tblName As String)
        UpdateDB("Drop Table " & tblName, sConn)
    End Sub

    ''' <summary>
    ''' DbConnection: failures whose messages match that UpdateDB overload's patterns pass silently,
    ''' and others are shown.
    ''' </summary>
    Public Sub DropTable_Query(ByVal sConn As DbConnection, ByVal tblName As String)
        UpdateDB("Drop Table " & tblName, sConn)
    End Sub

#End Region

    ''' <summary>
    ''' Two steps: first "Drop Table &lt;name&gt;" through DropTable_Query, then "Create Procedure
    ''' &lt;name&gt; AS &lt;sql&gt;". For example, CreateProc("qItems", "SELECT * FROM Items", conn)
    ''' runs "Drop Table qItems" and then "Create Procedure qItems AS SELECT * FROM Items". Both go
    ''' through UpdateDB with messages on.
    ''' </summary>
    Public Sub CreateProc(sProcName As String, sSQL As String, ByVal sConn As OleDbConnection)
        DropTable_Query(sConn, sProcName)
        UpdateDB("Create Procedure " & sProcName & " AS " & sSQL, sConn)
    End Sub

    ''' <summary>
    ''' DbConnection overload of the same two steps.
    ''' </summary>
    Public Sub CreateProc(sProcName As String, sSQL As String, ByVal sConn As DbConnection)
        DropTable_Query(sConn, sProcName)
        UpdateDB("Create Procedure " & sProcName & " AS " & sSQL, sConn)
    End Sub

    ''' <summary>
    ''' MySQL overload of the same two steps.
    ''' </summary>
    Public Sub CreateProc(sProcName As String, sSQL As String, ByVal sConn As MySqlConnection)
        DropTable_Query(sConn, sProcName)
        UpdateDB("Create Procedure " & sProcName & " AS " & sSQL, sConn)
    End Sub

    ''' <summary>
    ''' This overload drops with "Drop Procedure" and blnMsg False. A first-time create, with
    ''' nothing to drop, therefore stays silent, while the create step still reports failures.
    ''' </summary>
    Public Sub CreateProc(sProcName As String, sSQL As String, ByVal sConn As SqlConnection)
        UpdateDB("Drop Procedure " & sProcName, sConn, False)
        UpdateDB("Create Procedure " & sProcName & " AS " & sSQL, sConn)
    End Sub

    ''' <summary>
    ''' SQLite overload of the same two steps.
    ''' </summary>
    Public Sub CreateProc(sProcName As String, sSQL As String, ByVal sConn As SQLiteConnection)
        DropTable_Query(sConn, sProcName)
        UpdateDB("Create Procedure " & sProcName & " AS " & sSQL, sConn)
    End Sub

#Region "Record Insert and Execute"
    ''' <summary>
    ''' Builds and runs an INSERT from raw text: "Insert into " plus the table, "(fields)" when
    ''' sFields is not blank, then " Values (values) ". With sTblName "Items", sFields "Code,Name"
    ''' and sValues "'0001','Pen'", the statement is "Insert into Items(Code,Name) Values
    ''' ('0001','Pen') ". Values are inserted verbatim, so strings must already carry their quotes.
    ''' Returns False without touching the database when the table name is blank or sValues is
    ''' exactly ""; otherwise returns ExecuteQuery's result.
    ''' </summary>
    Public Function RecInsert(ByVal cNN As OleDbConnection, ByVal sTblName As String,
                                  ByVal sFields As String, ByVal sValues As String) As Boolean

        Dim sDBTextQuery As String = ""

        If (sTblName.Trim = "") Or (sValues = "") Then
            Return False
        End If

        sDBTextQuery = "Insert into " & sTblName
        ' A blank sFields leaves out the column list, so sValues must then supply every column in
        ' table order.
        If sFields.Trim <> "" Then sDBTextQuery = sDBTextQuery & "(" & sFields & ")"
        sDBTextQuery = sDBTextQuery & " Values (" & sValues & ") "

        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' DbConnection overload with the same statement shape and checks.
    ''' </summary>
    Public Function RecInsert(ByVal cNN As DbConnection, ByVal sTblName As String,
                                  ByVal sFields As String, ByVal sValues As String) As Boolean

        Dim sDBTextQuery As String = ""

        If (sTblName.Trim = "") Or (sValues = "") Then
            Return False
        End If

        sDBTextQuery = "Insert into " & sTblName
        If sFields.Trim <> "" Then sDBTextQuery = sDBTextQuery & "(" & sFields & ")"
        sDBTextQuery = sDBTextQuery & " Values (" & sValues & ") "

        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' SqlClient overload with the same statement shape and checks.
    ''' </summary>
    Public Function RecInsert(ByVal cNN As SqlConnection, ByVal sTblName As String,
                                 ByVal sFields As String, ByVal sValues As String) As Boolean

        Dim sDBTextQuery As String = ""

        If (sTblName.Trim = "") Or (sValues = "") Then
            Return False
        End If

        sDBTextQuery = "Insert into " & sTblName
        If sFields.Trim <> "" Then sDBTextQuery = sDBTextQuery & "(" & sFields & ")"
        sDBTextQuery = sDBTextQuery & " Values (" & sValues & ") "

        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' SQLite overload with the same statement shape and checks.
    ''' </summary>
    Public Function RecInsert(ByVal cNN As SQLiteConnection, ByVal sTblName As String,
                                  ByVal sFields As String, ByVal sValues As String) As Boolean

        Dim sDBTextQuery As String = ""

        If (sTblName.Trim = "") Or (sValues = "") Then
            Return False
        End If

        sDBTextQuery = "Insert into " & sTblName
        If sFields.Trim <> "" Then sDBTextQuery = sDBTextQuery & "(" & sFields & ")"
        sDBTextQuery = sDBTextQuery & " Values (" & sValues & ") "

        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' MySQL overload. It runs through ExecuteQuery's MySQL overload and mySQLConnectionString.
    ''' </summary>
    Public Function RecInsert(ByVal cNN As MySqlConnection, ByVal sTblName As String,
                                  ByVal sFields As String, ByVal sValues As String) As Boolean

        Dim sDBTextQuery As String = ""

        If (sTblName.Trim = "") Or (sValues = "") Then
            Return False
        End If

        sDBTextQuery = "Insert into " & sTblName
        If sFields.Trim <> "" Then sDBTextQuery = sDBTextQuery & "(" & sFields & ")"
        sDBTextQuery = sDBTextQuery & " Values (" & sValues & ") "

        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

#End Region

    ''' <summary>
    ''' Builds "Delete from " plus the table plus sCondition with no separator, so sCondition must
    ''' start with a space and its own WHERE. For example, " Where Code='0001'" gives "Delete from
    ''' Items Where Code='0001'". An empty sCondition gives "Delete from Items", which deletes every
    ''' row. Returns False only for a blank table name or through ExecuteQuery.
    ''' </summary>
    Public Function RecDelete(ByVal cNN As SqlConnection, ByVal sTblName As String, ByVal sCondition As String) As Boolean

        Dim sDBTextQuery As String = ""
        If sTblName.Trim = "" Then
            Return False
        End If
        sDBTextQuery = "Delete from " & sTblName
        sDBTextQuery = sDBTextQuery & sCondition
        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' DbConnection overload with the same concatenation rule.
    ''' </summary>
    Public Function RecDelete(ByVal cNN As DbConnection, ByVal sTblName As String, ByVal sCondition As String) As Boolean

        Dim sDBTextQuery As String = ""
        If sTblName.Trim = "" Then
            Return False
        End If
        sDBTextQuery = "Delete from " & sTblName
        sDBTextQuery = sDBTextQuery & sCondition
        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' SQLite overload with the same concatenation rule.
    ''' </summary>
    Public Function RecDelete(ByVal cNN As SQLiteConnection, ByVal sTblName As String, ByVal sCondition As String) As Boolean

        Dim sDBTextQuery As String = ""
        If sTblName.Trim = "" Then
            Return False
        End If
        sDBTextQuery = "Delete from " & sTblName
        sDBTextQuery = sDBTextQuery & sCondition
        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' MySQL overload with the same concatenation rule.
    ''' </summary>
    Public Function RecDelete(ByVal cNN As MySqlConnection, ByVal sTblName As String, ByVal sCondition As String) As Boolean

        Dim sDBTextQuery As String = ""
        If sTblName.Trim = "" Then
            Return False
        End If
        sDBTextQuery = "Delete from " & sTblName
        sDBTextQuery = sDBTextQuery & sCondition
        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' OLE DB overload with the same concatenation rule.
    ''' </summary>
    Public Function RecDelete(ByVal cNN As OleDbConnection, ByVal sTblName As String, ByVal sCondition As String) As Boolean

        Dim sDBTextQuery As String = ""
        If sTblName.Trim = "" Then
            Return False
        End If
        sDBTextQuery = "Delete from " & sTblName
        sDBTextQuery = sDBTextQuery & sCondition
        Return ExecuteQuery(sDBTextQuery, cNN)

    End Function

    ''' <summary>
    ''' Creates a data adapter for sSQL on sConn. Opening first stamps the class ConnectionString
    ''' onto sConn, which the adapter then keeps using. The connection is closed again, and a later
    ''' Fill opens and closes it itself because it finds it closed. Returns Nothing when the
    ''' connection cannot be opened.
    ''' </summary>
    Public Function DBAdapter(ByVal sSQL As String, ByVal sConn As OleDbConnection) As OleDbDataAdapter
        If Not OpenConnection(sConn) Then
            Return Nothing
        End If

        Dim xAdapter As New OleDbDataAdapter(sSQL, sConn)
        CloseConnection(sConn)

        Return xAdapter
    End Function

    ''' <summary>
    ''' MySQL overload. The adapter's connection carries mySQLConnectionString.
    ''' </summary>
    Public Function DBAdapter(ByVal sSQL As String, ByVal sConn As MySqlConnection) As MySqlDataAdapter
        If Not OpenConnection(sConn) Then
            Return Nothing
        End If

        Dim xAdapter As New MySqlDataAdapter(sSQL, sConn)
        CloseConnection(sConn)

        Return xAdapter
    End Function

    ''' <summary>
    ''' SqlClient overload with the same open, create and close steps.
    ''' </summary>
    Public Function DBAdapter(ByVal sSQL As String, ByVal sConn As SqlConnection) As SqlDataAdapter
        If Not OpenConnection(sConn) Then
            Return Nothing
        End If

        Dim xAdapter As New SqlDataAdapter(sSQL, sConn)
        CloseConnection(sConn)

        Return xAdapter
    End Function

    ''' <summary>
    ''' SQLite overload with the same open, create and close steps.
    ''' </summary>
    Public Function DBAdapter(ByVal sSQL As String, ByVal sConn As SQLiteConnection) As SQLiteDataAdapter
        If Not OpenConnection(sConn) Then
            Return Nothing
        End If

        Dim xAdapter As New SQLiteDataAdapter(sSQL, sConn)
        CloseConnection(sConn)

        Return xAdapter
    End Function

    ''' <summary>
    ''' ODBC installer entry point. A Declare without a character-set modifier marshals Strings as
    ''' ANSI. lpszAttributes holds KEY=value pairs, each ended by a null character, with one more
    ''' null closing the list. RegDSN ends its last pair with Chr(0), and the marshalled string's
    ''' own terminator adds that final null.
    ''' </summary>
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" _
    (ByVal hwndParent As Integer, ByVal fRequest As Integer,
    ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer

    ''' <summary>
    ''' Adds, configures or removes a user or system ODBC DSN according to pOperation. When
    ''' pDriverName is "sql server", in any letter case and ignoring surrounding spaces, the
    ''' attributes name the server, the default database and a trusted connection. Any other driver
    ''' gets DBQ set to pServerPath, and pDefaultDB is not used. Returns True only when the call
    ''' returns 1.
    ''' </summary>
    Public Function RegDSN(ByVal pOperation As DSN_Action,
                           ByVal pDSNName As String, ByVal pServerPath As String, ByVal pDefaultDB As String,
                           ByVal pDescription As String, ByVal pDriverName As String) As Boolean

        Dim iRet As Integer
        Dim attributes As String

        ' Trim and LCase apply only to this comparison. The original pDriverName, spacing
        ' included, is what reaches SQLConfigDataSource.
        If LCase(Trim(pDriverName)) = "sql server" Then
            ' With pDSNName "Sales", pServerPath "srv1", pDefaultDB "Shop" and pDescription "d",
            ' the string holds DSN=Sales, SERVER=srv1, DATABASE=Shop, TRUSTED_CONNECTION=True and
            ' DESCRIPTION=d, each followed by Chr(0).
            attributes = "DSN=" & pDSNName & Convert.ToChar(0) &
                        "SERVER=" & pServerPath & Convert.ToChar(0) &
                        "DATABASE=" & pDefaultDB _
                        & Convert.ToChar(0) &
                        "TRUSTED_CONNECTION=True" & Convert.ToChar(0) &
                        "DESCRIPTION=" & pDescription & Convert.ToChar(0)
        Else
            attributes = "DSN=" & pDSNName & Convert.ToChar(0) &
                        "DBQ=" & pServerPath & Convert.ToChar(0) &
                        "DESCRIPTION=" & pDescription _
                        & Convert.ToChar(0)
        End If
        ' CInt turns the enum into the raw request code, and a hwndParent of 0 gives the call no
        ' parent window.
        iRet = SQLConfigDataSource(0, CInt(pOperation), pDriverName, attributes)

        ' Any result other than 1 is reported as failure.
        Return iRet = 1
    End Function

End Class
