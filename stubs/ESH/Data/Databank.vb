' Stand-in for ESH.Data: runs the program's T-SQL on PostgreSQL.
Namespace ESH.Data
    Public Class Databank
    End Class
    Public Class BackUP
    End Class
End Namespace
