' Stand-in for RALVELIN.SMS.Z_SMS: the same component as ESH.SMS.Z_SMS.
Namespace RALVELIN.SMS
    Public Class Z_SMS
        Inherits ESH.SMS.Z_SMS
    End Class
End Namespace
