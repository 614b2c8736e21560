Option Compare Text

Imports System.Data.Common

Partial Module modGen

    ''' <summary>
    ''' Runs one statement with its values as ? parameters, in order, on the connection cDB points
    ''' at. Errors are shown and give False.
    ''' </summary>
    Public Function RunParamSQL(ByVal sSQL As String, ParamArray oValues() As Object) As Boolean
        Try
            If CN.State = ConnectionState.Open Then CN.Close()
            CN.ConnectionString = cDB.ConnectionString
            CN.Open()
            Using cmd As DbCommand = CN.CreateCommand()
                cmd.CommandText = sSQL
                For Each oValue As Object In oValues
                    Dim p As DbParameter = cmd.CreateParameter()
                    p.Value = IIf(oValue Is Nothing, DBNull.Value, oValue)
                    cmd.Parameters.Add(p)
                Next
                cmd.ExecuteNonQuery()
            End Using
            Return True
        Catch ex As Exception
            MsgErr(ex.Message, "")
            Return False
        Finally
            CN.Close()
        End Try
    End Function

End Module
