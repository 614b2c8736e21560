' Stand-in for the Microsoft Access (Jet/OleDb) database engine: an ADO.NET provider that runs the Jet SQL the program writes on SQLite, built on Mono.Data.Sqlite.
' Connection string: "Data Source=<file>;Password=<pwd>". The password is accepted and ignored (SQLite files here are not encrypted).
'
' Declared column types (for the shipped schema SQL and for the Jet DDL this file translates). Mono.Data.Sqlite maps a column's
' declared type to the .NET type it returns, so declare each Jet type as below to read back what OleDb returned:
'   Jet Yes/No (YesNo, Bit)   -> BIT DEFAULT 0   Boolean; stored 1/0 (TRUE/FALSE literals are 1/0; Jet Yes/No is never Null)
'   Jet Byte                  -> TINYINT    Byte
'   Jet Integer, Long, Int    -> INT        Int32 (Jet's 16-bit Integer too: no overflow on read)
'   Jet AutoNumber            -> INTEGER PRIMARY KEY AUTOINCREMENT   Int64 (must be spelled exactly so)
'   Jet Double                -> DOUBLE     Double   (never REAL: Mono.Data.Sqlite reads REAL as Single)
'   Jet Text(n)               -> TEXT(n) COLLATE NOCASE   String (length not enforced; NOCASE makes = and GROUP BY ignore case as Jet does)
'   Jet Date / DateTime       -> DATETIME   DateTime; stored as ISO text 'yyyy-MM-dd HH:mm:ss' (DateValue('…') yields this form)
' Saved queries (CREATE PROCEDURE name AS …) are SQLite views of the same name. Do not use BYTE, NUM or untyped columns.
' The database file must exist, as with Jet (an empty file is an empty SQLite database).

Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports Mono.Data.Sqlite

''' <summary>Factory that DbProviderFactories hands out for the invariant name JetSqlite.</summary>
Public NotInheritable Class JetSqliteFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New JetSqliteFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New JetSqliteConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New JetSqliteCommand
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New SqliteParameter
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New JetSqliteDataAdapter
    End Function
End Class

''' <summary>A connection to one database file; opens a Mono.Data.Sqlite connection underneath.</summary>
Public Class JetSqliteConnection
    Inherits DbConnection

    Private sConnStr As String = ""
    Private sFile As String = ""
    Friend Inner As SqliteConnection

    Shared Sub New()
        JetFunctions.Register()
    End Sub

    Public Overrides Property ConnectionString As String
        Get
            Return sConnStr
        End Get
        Set(value As String)
            Dim b As New DbConnectionStringBuilder
            b.ConnectionString = value
            sFile = If(b.ContainsKey("Data Source"), CStr(b("Data Source")), "")
            If Path.DirectorySeparatorChar = "/"c Then sFile = sFile.Replace("\", "/")
            sConnStr = value
        End Set
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return Path.GetFileNameWithoutExtension(sFile)
        End Get
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return sFile
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "SQLite " & SqliteConnection.SQLiteVersion
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            If Inner Is Nothing Then Return ConnectionState.Closed
            Return Inner.State
        End Get
    End Property

    Public Overrides Sub Open()
        If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
        If Not File.Exists(sFile) Then Throw New FileNotFoundException("Could not find file '" & sFile & "'.", sFile)
        Inner = New SqliteConnection("Data Source=" & sFile)
        Inner.Open()
    End Sub

    Public Overrides Sub Close()
        If Inner IsNot Nothing Then
            Inner.Close()
            Inner.Dispose()
            Inner = Nothing
        End If
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Throw New NotSupportedException("ChangeDatabase")
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Return Inner.BeginTransaction()
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New JetSqliteCommand With {.Connection = Me}
    End Function

    Public Overrides Function GetSchema(collectionName As String) As DataTable
        Return GetSchema(collectionName, Nothing)
    End Function

    ''' <summary>"Tables": TABLE_NAME and TABLE_TYPE (TABLE, or VIEW for a saved query); restriction 2 = name, 3 = type.</summary>
    Public Overrides Function GetSchema(collectionName As String, restrictionValues() As String) As DataTable
        If Not String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then Throw New NotSupportedException("GetSchema(" & collectionName & ")")
        Dim dt As New DataTable("Tables")
        For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
            dt.Columns.Add(c, GetType(String))
        Next
        Dim r(3) As String
        If restrictionValues IsNot Nothing Then Array.Copy(restrictionValues, r, Math.Min(4, restrictionValues.Length))
        Using cmd = Inner.CreateCommand()
            cmd.CommandText = "SELECT name, upper(type) FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' AND name <> '" & JetSql.Registry & "' ORDER BY name"
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    If r(2) IsNot Nothing AndAlso Not String.Equals(r(2), rd.GetString(0), StringComparison.OrdinalIgnoreCase) Then Continue While
                    If r(3) IsNot Nothing AndAlso Not String.Equals(r(3), rd.GetString(1), StringComparison.OrdinalIgnoreCase) Then Continue While
                    dt.Rows.Add(Nothing, Nothing, rd.GetString(0), rd.GetString(1))
                End While
            End Using
        End Using
        Return dt
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then Close()
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>Takes Jet SQL, translates it (JetSql) and runs it on the connection's SQLite database.</summary>
Public Class JetSqliteCommand
    Inherits DbCommand

    Private oConn As JetSqliteConnection
    Private ReadOnly oParams As SqliteParameterCollection = New SqliteCommand().Parameters

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides Property DbConnection As DbConnection
        Get
            Return oConn
        End Get
        Set(value As DbConnection)
            oConn = CType(value, JetSqliteConnection)
        End Set
    End Property

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return oParams
        End Get
    End Property

    Public Overrides Sub Prepare()
    End Sub

    Public Overrides Sub Cancel()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New SqliteParameter
    End Function

    ''' <summary>Translates the Jet statement (running any steps it needs) and gives the SQLite command for what is left.</summary>
    Private Function Translate() As SqliteCommand
        If oConn Is Nothing OrElse oConn.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
        Dim sql As String = JetSql.Prepare(oConn.Inner, CommandText)
        If sql Is Nothing Then Return Nothing
        Dim cmd = oConn.Inner.CreateCommand()
        cmd.CommandText = sql
        cmd.CommandTimeout = CommandTimeout
        For Each p As SqliteParameter In oParams
            cmd.Parameters.Add(p.Clone())
        Next
        Return cmd
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Using cmd = Translate()
            If cmd Is Nothing Then Return 0
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using rd = ExecuteDbDataReader(CommandBehavior.Default)
            If rd.Read() Then Return rd.GetValue(0)
        End Using
        Return Nothing
    End Function

    ''' <summary>Reads the whole result into a DataTable and hands back a reader over it.</summary>
    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        Using cmd = Translate()
            If cmd Is Nothing Then Return New DataTableReader(New DataTable)
            Using rd = cmd.ExecuteReader()
                Return New DataTableReader(JetSql.Load(rd))
            End Using
        End Using
    End Function
End Class

''' <summary>Data adapter over JetSqliteCommand.</summary>
Public Class JetSqliteDataAdapter
    Inherits DbDataAdapter

    Public Sub New()
    End Sub

    Public Sub New(selectCommand As DbCommand)
        Me.SelectCommand = selectCommand
    End Sub
End Class

