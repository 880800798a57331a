' Stand-in for the forms of ESH.Email (server and user settings, receive, received and sent lists) over the local store.
Namespace ESH.Email
    Public Class frm_Email_Setting
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New()
            MyBase.New("Frm_Email_Setting", "تنظیمات عمومی ایمیل", False)
            Setting_Field(ESH.SMS.Z_Store.Email, "سرور", "Server")
            Setting_Field(ESH.SMS.Z_Store.Email, "درگاه", "Port")
            Note.Text = Z_Email.No_Server
            Save_Button()
        End Sub
    End Class

    Public Class frm_Email_User
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New()
            MyBase.New("Frm_ST_User_Email", "تنظيمات ايميل كاربر", False)
            Setting_Field(ESH.SMS.Z_Store.Email, "نشانی ایمیل", "Address")
            Setting_Field(ESH.SMS.Z_Store.Email, "نام فرستنده", "Name")
            Save_Button()
        End Sub
    End Class

    ' Receiving asks the server for new mail: there is none to ask, so it says so and lists what is kept.
    Public Class frm_Email_Recive
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New(ByVal cEmail As Z_Email)
            MyBase.New("Frm_Email_Recive", "دریافت ایمیل از سرور", True)
            Note.Text = Z_Email.No_Server
            Show_List(ESH.SMS.Z_Store.Email.Table(True))
        End Sub
    End Class

    Public Class frm_Email_Recive_List
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New(ByVal cEmail As Z_Email, ByVal IS_Recive As Boolean)
            MyBase.New("Frm_Email_Recive_List", If(IS_Recive, "ایمیلهای دریافتی", "ایمیلهای ارسالی"), True)
            Show_List(ESH.SMS.Z_Store.Email.Table(IS_Recive))
        End Sub
    End Class
End Namespace
