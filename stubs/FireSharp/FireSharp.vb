' Stand-in for FireSharp (Firebase client): the licence server can't be had here, so it always refuses.
' Every call answers at once, reaching no network address, with the refused answer: no record, the
' JSON literal "null" as body, which the callers read as "not registered", "not blocked" and
' "no DownloadServer entry".

Namespace FireSharp.Config
    ''' <summary>Where and how the client would connect; kept only for the caller's With block.</summary>
    Public Class FirebaseConfig
        Public Property AuthSecret As String
        Public Property BasePath As String
    End Class
End Namespace

Namespace FireSharp.Response
    ''' <summary>The server's answer; here always the refusal, which holds no record.</summary>
    Public Class FirebaseResponse
        Private ReadOnly sBody As String

        Friend Sub New(ByVal body As String)
            sBody = body
        End Sub

        Public ReadOnly Property Body As String
            Get
                Return sBody
            End Get
        End Property

        ''' <summary>The record read from the body. A refused call has none, as Firebase writes "null".</summary>
        Public Function ResultAs(Of T)() As T
            Return Nothing
        End Function
    End Class

    Public Class SetResponse
        Inherits FirebaseResponse

        Friend Sub New(ByVal body As String)
            MyBase.New(body)
        End Sub
    End Class
End Namespace

Namespace FireSharp.Interfaces
    Public Interface IFirebaseClient
        Function [Get](ByVal path As String) As FireSharp.Response.FirebaseResponse
        Function [Set](Of T)(ByVal path As String, ByVal data As T) As FireSharp.Response.SetResponse
        Function Update(Of T)(ByVal path As String, ByVal data As T) As FireSharp.Response.FirebaseResponse
    End Interface
End Namespace

Namespace FireSharp
    ''' <summary>
    ''' A client that is refused on every call: reads find nothing and writes store nothing.
    ''' </summary>
    Public Class FirebaseClient
        Implements FireSharp.Interfaces.IFirebaseClient

        ''' <summary>The body Firebase sends for a path that holds nothing.</summary>
        Private Const NoRecord As String = "null"

        Private ReadOnly oConfig As FireSharp.Config.FirebaseConfig

        Public Sub New(ByVal config As FireSharp.Config.FirebaseConfig)
            oConfig = config
        End Sub

        Public Function [Get](ByVal path As String) As FireSharp.Response.FirebaseResponse Implements FireSharp.Interfaces.IFirebaseClient.Get
            Return New FireSharp.Response.FirebaseResponse(NoRecord)
        End Function

        Public Function [Set](Of T)(ByVal path As String, ByVal data As T) As FireSharp.Response.SetResponse Implements FireSharp.Interfaces.IFirebaseClient.Set
            Return New FireSharp.Response.SetResponse(NoRecord)
        End Function

        Public Function Update(Of T)(ByVal path As String, ByVal data As T) As FireSharp.Response.FirebaseResponse Implements FireSharp.Interfaces.IFirebaseClient.Update
            Return New FireSharp.Response.FirebaseResponse(NoRecord)
        End Function
    End Class
End Namespace
