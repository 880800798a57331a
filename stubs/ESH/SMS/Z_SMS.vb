' Stand-in for ESH.SMS.
Namespace ESH.SMS
    Public Class Z_SMS
        Inherits System.ComponentModel.Component
        Public Event SMS_Send_Event(ByVal Message As String, ByVal Is_Error As Boolean, ByVal Str_Error As String)
        Public Event Setting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Send_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recives_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class ZE_SMS
    End Class
End Namespace
