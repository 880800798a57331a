' Stand-in for the forms of ESH.Email (server and user settings, receive, received and sent lists) over the local store.
Namespace ESH.Email
    Public Class frm_Email_Setting
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New()
            MyBase.New("Frm_Email_Setting", "تنظیمات عمومی ایمیل", False)
            Dim Server As TextBox = Field("سرور", ESH.SMS.Z_Store.Email.Setting("Server"))
            Dim Port As TextBox = Field("درگاه", ESH.SMS.Z_Store.Email.Setting("Port"))
            Note.Text = Z_Email.No_Server
            Button("ذخیره", Sub()
                                ESH.SMS.Z_Store.Email.Setting("Server") = Server.Text
                                ESH.SMS.Z_Store.Email.Setting("Port") = Port.Text
                                Close()
                            End Sub)
        End Sub
    End Class

    Public Class frm_Email_User
        Inherits ESH.SMS.Z_Store_Form
        Public Sub New()
            MyBase.New("Frm_ST_User_Email", "تنظيمات ايميل كاربر", False)
            Dim Address As TextBox = Field("نشانی ایمیل", ESH.SMS.Z_Store.Email.Setting("Address"))
            Dim Name_User As TextBox = Field("نام فرستنده", ESH.SMS.Z_Store.Email.Setting("Name"))
            Button("ذخیره", Sub()
                                ESH.SMS.Z_Store.Email.Setting("Address") = Address.Text
                                ESH.SMS.Z_Store.Email.Setting("Name") = Name_User.Text
                                Close()
                            End Sub)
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
