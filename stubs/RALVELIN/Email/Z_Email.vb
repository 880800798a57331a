' Stand-in for RALVELIN.Email.Z_Email: the same component as ESH.Email.Z_Email.
Namespace RALVELIN.Email
    Public Class Z_Email
        Inherits ESH.Email.Z_Email
    End Class
End Namespace
