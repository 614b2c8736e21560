' Stand-in for the Access database engine: the Jet functions the program's SQL calls, as SQLite user functions (Mono.Data.Sqlite SqliteFunction).
Imports System.Globalization
Imports Mono.Data.Sqlite

Friend Module JetFunctions
    Private blnDone As Boolean

    ''' <summary>Registers the functions once; each connection opened afterwards gets them.</summary>
    Public Sub Register()
        If blnDone Then Return
        blnDone = True
        For Each t In {GetType(FnVal), GetType(FnLen), GetType(FnLeft), GetType(FnRight), GetType(FnFormat), GetType(FnInt), GetType(FnYear), GetType(FnFirst)}
            SqliteFunction.RegisterFunction(t)
        Next
    End Sub

    Friend Function IsNull(o As Object) As Boolean
        Return o Is Nothing OrElse TypeOf o Is DBNull
    End Function

    ''' <summary>Jet's text form of a value (a Double 2.0 is "2", as in VB).</summary>
    Friend Function Str(o As Object) As String
        Return CStr(o)
    End Function
End Module

<SqliteFunction(Name:="VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FnVal
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return Conversion.Val(Str(args(0)))
    End Function
End Class

<SqliteFunction(Name:="LEN", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FnLen
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return CLng(Str(args(0)).Length)
    End Function
End Class

<SqliteFunction(Name:="JETLEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FnLeft
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return Strings.Left(Str(args(0)), CInt(args(1)))
    End Function
End Class

''' <summary>Right(x, n). The program compares its result with a number (Right(Format(Ext,'0.0000'),1) > 0), which Jet
''' does numerically; SQLite ranks any text above any number, so a numeric result comes back as a number.</summary>
<SqliteFunction(Name:="JETRIGHT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FnRight
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Dim s As String = Strings.Right(Str(args(0)), CInt(args(1)))
        If IsNumeric(s) Then Return CDbl(s)
        Return s
    End Function
End Class

<SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Friend Class FnFormat
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return Strings.Format(args(0), Str(args(1)))
    End Function
End Class

''' <summary>Int(x): the largest whole number not above x.</summary>
<SqliteFunction(Name:="INT", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FnInt
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return Math.Floor(CDbl(args(0)))
    End Function
End Class

''' <summary>Year(d) of a date stored as 'yyyy-MM-dd HH:mm:ss'.</summary>
<SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
Friend Class FnYear
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsNull(args(0)) Then Return DBNull.Value
        Return CLng(DateTime.Parse(Str(args(0)), CultureInfo.InvariantCulture).Year)
    End Function
End Class

''' <summary>First(x): the value of the first row of the group.</summary>
<SqliteFunction(Name:="FIRST", Arguments:=1, FuncType:=FunctionType.Aggregate)>
Friend Class FnFirst
    Inherits SqliteFunction
    Public Overrides Sub [Step](args() As Object, stepNumber As Integer, ByRef contextData As Object)
        If contextData Is Nothing Then contextData = New Object() {args(0)}
    End Sub
    Public Overrides Function Final(contextData As Object) As Object
        If contextData Is Nothing Then Return DBNull.Value
        Return CType(contextData, Object())(0)
    End Function
End Class

