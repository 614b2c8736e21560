' Stand-in for the Excel OleDb driver: an ADO.NET provider that answers "Select * FROM [Sheet$]" from an .xlsx workbook, built on ExcelDataReader.
' Connection string: "Data Source=<xlsx path>". The first row of the sheet holds the column names.
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

''' <summary>Factory that DbProviderFactories hands out for the invariant name XlsxData.</summary>
Public NotInheritable Class XlsxDataFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New XlsxDataFactory

    Public Overrides Function CreateConnection() As DbConnection
        Return New XlsxConnection
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New XlsxCommand
    End Function
End Class

''' <summary>Names one workbook; Open checks that it is there.</summary>
Public Class XlsxConnection
    Inherits DbConnection

    Private sConnStr As String = ""
    Private sFile As String = ""
    Private eState As ConnectionState = ConnectionState.Closed

    Public Overrides Property ConnectionString As String
        Get
            Return sConnStr
        End Get
        Set(value As String)
            Dim b As New DbConnectionStringBuilder
            b.ConnectionString = value
            ' Only Data Source is read here; the Excel OleDb driver also takes Extended Properties
            ' such as HDR=No, which this stub ignores, so the first row is always taken as column
            ' names.
            sFile = If(b.ContainsKey("Data Source"), CStr(b("Data Source")), "")
            If Path.DirectorySeparatorChar = "/"c Then sFile = sFile.Replace("\", "/")
            sConnStr = value
        End Set
    End Property

    Public Overrides ReadOnly Property DataSource As String
        Get
            Return sFile
        End Get
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return Path.GetFileNameWithoutExtension(sFile)
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "xlsx"
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return eState
        End Get
    End Property

    Public Overrides Sub Open()
        If Not File.Exists(sFile) Then Throw New FileNotFoundException("Could not find file '" & sFile & "'.", sFile)
        eState = ConnectionState.Open
    End Sub

    Public Overrides Sub Close()
        eState = ConnectionState.Closed
    End Sub

    Public Overrides Sub ChangeDatabase(databaseName As String)
        Throw New NotSupportedException("ChangeDatabase")
    End Sub

    Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
        Throw New NotSupportedException("A workbook is read only.")
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New XlsxCommand With {.Connection = Me}
    End Function
End Class

''' <summary>"Select * FROM [Sheet$]": the whole sheet, the first row as column names.</summary>
Public Class XlsxCommand
    Inherits DbCommand

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Throw New NotSupportedException("The workbook query takes no parameters.")
        End Get
    End Property

    Public Overrides Sub Prepare()
    End Sub

    Public Overrides Sub Cancel()
    End Sub

    Protected Overrides Function CreateDbParameter() As DbParameter
        Throw New NotSupportedException("The workbook query takes no parameters.")
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        ' Every write is refused here, whereas the Excel OleDb driver accepts INSERT and UPDATE
        ' against a sheet.
        Throw New NotSupportedException("A workbook is read only.")
    End Function

    Public Overrides Function ExecuteScalar() As Object
        Using rd = ExecuteDbDataReader(CommandBehavior.Default)
            If rd.Read() Then Return rd.GetValue(0)
        End Using
        Return Nothing
    End Function

    Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
        If DbConnection Is Nothing OrElse DbConnection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is not open.")
        Dim m = Regex.Match(CommandText, "^\s*SELECT\s+\*\s+FROM\s+\[([^\]]+)\$\]\s*;?\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New NotSupportedException("Only Select * FROM [Sheet$] is understood: " & CommandText)
        Return New DataTableReader(ReadSheet(DbConnection.DataSource, m.Groups(1).Value))
    End Function

    ''' <summary>A column whose values share one type gets it; mixed columns are text. Blank rows are left out.</summary>
    Private Shared Function ReadSheet(sFile As String, sSheet As String) As DataTable
        Using fs = File.Open(sFile, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using xr = ExcelReaderFactory.CreateReader(fs)
                Do
                    If Not String.Equals(xr.Name, sSheet, StringComparison.OrdinalIgnoreCase) Then Continue Do
                    Dim rows As New List(Of Object())
                    While xr.Read()
                        Dim v(xr.FieldCount - 1) As Object
                        xr.GetValues(v)
                        rows.Add(v)
                    End While
                    Return ToTable(sSheet, rows)
                Loop While xr.NextResult()
            End Using
        End Using
        Throw New ArgumentException("The sheet '" & sSheet & "$' is not in the workbook " & sFile & ".")
    End Function

    Private Shared Function ToTable(sSheet As String, rows As List(Of Object())) As DataTable
        Dim dt As New DataTable(sSheet)
        If rows.Count = 0 Then Return dt
        Dim head = rows(0)
        Dim data = rows.Skip(1).Where(Function(r) r.Any(Function(x) x IsNot Nothing AndAlso Not IsDBNull(x) AndAlso Not (TypeOf x Is String AndAlso CStr(x) = ""))).ToList()
        For i = 0 To head.Length - 1
            Dim sName = If(head(i) Is Nothing OrElse IsDBNull(head(i)) OrElse CStr(head(i)).Trim() = "", "F" & (i + 1), CStr(head(i)).Trim())
            Dim sCol = sName, k = 1
            While dt.Columns.Contains(sCol)
                sCol = sName & k : k += 1
            End While
            ' The type comes from every data row, one shared type or else text; the Excel OleDb
            ' driver instead guesses from the first rows only (TypeGuessRows, 8 by default) and
            ' takes the type most of them hold.
            Dim types = data.Select(Function(r) If(i < r.Length, r(i), Nothing)).Where(Function(x) x IsNot Nothing AndAlso Not IsDBNull(x)).Select(Function(x) x.GetType()).Distinct().ToList()
            dt.Columns.Add(sCol, If(types.Count = 1, types(0), GetType(String)))
        Next
        For Each r In data
            Dim dr = dt.NewRow()
            For i = 0 To Math.Min(r.Length, dt.Columns.Count) - 1
                If r(i) Is Nothing OrElse IsDBNull(r(i)) Then Continue For
                dr(i) = If(dt.Columns(i).DataType Is GetType(String), Convert.ToString(r(i)), r(i))
            Next
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function
End Class
