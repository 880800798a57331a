' Stand-in for ESH.Public.
Namespace ESH.Public
    Public Class Poblic
    End Class
    Public Class User
        Public Enum ZS_User_Log
            None
        End Enum
        Public Enum ZS_User_Levle
            None
        End Enum
    End Class
    Public Class _Date
    End Class
    Public Class Adad_To_Harf
    End Class
    Public Class Magic_SMS
    End Class
End Namespace
