' Stand-in for ESH.Email.
Namespace ESH.Email
    Public Class Z_Email
        Inherits System.ComponentModel.Component
        Public Event Send_Complete(ByVal Sender As EmailClass.ZE_Mail, ByVal Is_Error As Boolean, ByVal Str_Error As String)
        Public Event Setting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Send_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recives_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recive_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Class
    Public Class EmailClass
        Public Class ZE_Mail
        End Class
    End Class
End Namespace
