' Stand-in for the forms of ESH.SMS (modem and panel settings, send box, status, received and sent lists, sent report) over the local store.
Namespace ESH.SMS
    Public Class frm_SMS_Setting
        Inherits Z_Store_Form
        Public Sub New()
            MyBase.New("Frm_SMS_Setting", "تنظیمات مودم", False)
            Setting_Field(Z_Store.SMS, "درگاه مودم", "Port")
            Setting_Field(Z_Store.SMS, "سرعت", "Speed")
            Note.Text = Z_SMS.No_Device
            Save_Button()
        End Sub
    End Class

    Public Class frm_SMS_Internet
        Inherits Z_Store_Form
        ' Asks the program for a panel record: the handler returns its code through xCode.
        Public Event Panel_SMA(ByVal sender As Object, ByRef xCode As Long)
        Public Sub New(ByVal cSMS As Z_SMS)
            MyBase.New("Frm_SMS_Internet", "تنظیمات سامانه اينترنتي", False)
            Dim Panel As TextBox = Setting_Field(Z_Store.SMS, "کد پنل", "Panel")
            Setting_Field(Z_Store.SMS, "نام کاربر", "User")
            Setting_Field(Z_Store.SMS, "شماره فرستنده", "Number")
            Panel.ReadOnly = True
            Note.Text = Z_SMS.No_Device
            Button("انتخاب پنل", Sub()
                                     Dim xCode As Long = Val(Panel.Text)
                                     RaiseEvent Panel_SMA(Me, xCode)
                                     If xCode <> 0 Then Panel.Text = xCode
                                 End Sub)
            Save_Button()
        End Sub
    End Class

    ' The send box: every message kept here, the selected one can be removed.
    Public Class frm_SMS_Send_List
        Inherits Z_Store_Form
        Public Sub New(ByVal cSMS As Z_SMS)
            MyBase.New("Frm_SMS_Send_List", "صندوق ارسال پيامك", True)
            Note.Text = Z_SMS.No_Device
            Show_List(Z_Store.SMS.Table(False))
            Button("حذف", Sub()
                              If Grid.CurrentRow Is Nothing Then Exit Sub
                              Z_Store.SMS.Delete(False, Grid.CurrentRow.Cells("ID").Value)
                              Show_List(Z_Store.SMS.Table(False))
                          End Sub)
        End Sub
    End Class

    Public Class frm_SMS_Status
        Inherits Z_Store_Form
        Public Sub New(ByVal cSMS As Z_SMS)
            MyBase.New("Frm_SMS_Status", "بررسي وضيعت پيامها", False)
            Dim T As DataTable = Z_Store.SMS.Table(False)
            Note.Text = Z_SMS.No_Device & vbCrLf & "پیامهای ارسالی: " & T.Rows.Count & vbCrLf & "پیامهای دریافتی: " & Z_Store.SMS.Table(True).Rows.Count
            If T.Rows.Count > 0 Then Note.Text &= vbCrLf & "آخرین پیام: " & T.Rows(T.Rows.Count - 1)("Date") & " " & T.Rows(T.Rows.Count - 1)("Time")
        End Sub
    End Class

    ' Received (IS_Recive) or sent messages; each row takes the colour of its kind in Ms.
    Public Class frm_SMS_Recive_List
        Inherits Z_Store_Form
        Public Sub New(ByVal cSMS As Z_SMS, ByVal IS_Recive As Boolean, ByVal Ms As ESH.Public.Magic_SMS())
            MyBase.New("Frm_SMS_Recive_List", If(IS_Recive, "صندوق پیامهای دریافتی", "پیامهای ارسالی"), True)
            If IS_Recive Then Note.Text = Z_SMS.No_Device
            Show_List(Z_Store.SMS.Table(IS_Recive))
            AddHandler Grid.DataBindingComplete, Sub()
                                                     If Ms Is Nothing Then Exit Sub
                                                     For Each R As DataGridViewRow In Grid.Rows
                                                         For Each M As ESH.Public.Magic_SMS In Ms
                                                             If M.Caption = R.Cells("Kind").Value.ToString Then R.DefaultCellStyle.ForeColor = M.Color
                                                         Next
                                                     Next
                                                 End Sub
        End Sub
    End Class

    ' Report of the messages sent between two dates; printing is handed to the program through SMS_Send_Report.
    Public Class frm_SMS_G_Send
        Inherits Z_Store_Form
        Public Event SMS_Send_Report(ByVal Meform As Object, ByVal Tablename As String)
        Public Sub New()
            MyBase.New("Frm_SMS_G_Send", "گزارش پيامهاي ارسالي", True)
            Dim From_Date As TextBox = Field("از تاریخ", "")
            Dim To_Date As TextBox = Field("تا تاریخ", "")
            Show_List(Z_Store.SMS.Table(False))
            Button("نمایش", Sub()
                                Dim F As String = "1 = 1"
                                If From_Date.Text <> "" Then F &= " And Date >= '" & From_Date.Text.Replace("'", "''") & "'"
                                If To_Date.Text <> "" Then F &= " And Date <= '" & To_Date.Text.Replace("'", "''") & "'"
                                Show_List(Z_Store.SMS.Table(False), F)
                            End Sub)
            Button("چاپ", Sub() RaiseEvent SMS_Send_Report(Me, "Send"))
        End Sub
    End Class
End Namespace
