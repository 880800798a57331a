' Stand-in for ESH.Error.
Namespace ESH.Error
    Public Class ESH_Error
    End Class
End Namespace
