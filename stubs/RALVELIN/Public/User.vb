' Stand-in for RALVELIN.Public: the same user services as ESH.Public.
Namespace RALVELIN.Public
    Public Class User
        Inherits ESH.Public.User
    End Class
End Namespace
