' Stand-in for RALVELIN.Data: the same database access as ESH.Data.
Namespace RALVELIN.Data
    Public Class Databank
        Inherits ESH.Data.Databank
        Public Sub New(ByVal Name As String, ByVal User As String, ByVal Password As String, ByVal cESH_Public As ESH.Public.Poblic, ByVal cE_Error As ESH.Error.ESH_Error, ByVal TimeOut As Integer)
            MyBase.New(Name, User, Password, cESH_Public, cE_Error, TimeOut)
        End Sub
        Public Class RALVELIN_ParametrCollection
            Inherits ESH.Data.Databank.ESH_ParametrCollection
        End Class
    End Class
End Namespace
