' Stand-in for ESH.Email.Z_Email (the e-mail strip on the main form, over a mail server) and its mail class: with no server here, each mail is kept in the local store and nothing leaves the machine.
Namespace ESH.Email
    Public Class Z_Email
        Inherits System.Windows.Forms.UserControl
        Public Event Send_Complete(ByVal Sender As EmailClass.ZE_Mail, ByVal Is_Error As Boolean, ByVal Str_Error As String)
        Public Event Setting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Send_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recives_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recive_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Friend Const No_Server As String = "سرور ایمیل در دسترس نیست؛ ایمیلها در همین رایانه نگه داشته می شوند"
        ' The text the address boxes look addresses up by (set by the main form's designer).
        Public Property Z_Find_Email_String As String
        Private ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .RightToLeft = RightToLeft.Yes}
        Private ReadOnly Progress_Send As New ProgressBar With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly Progress_Recive As New ProgressBar With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly Status As New Label With {.Dock = DockStyle.Fill, .RightToLeft = RightToLeft.Yes, .Text = "ایمیل"}

        Public Sub New()
            ' Each button raises its event with itself as sender: the main form tells them apart by Name.
            Strip.Items.Add(New ToolStripButton("کاربر", Nothing, Sub(s, e) RaiseEvent Setting_Click(s, e), "TS_Setting"))
            Strip.Items.Add(New ToolStripButton("ارسال", Nothing, Sub(s, e) RaiseEvent Send_Click(s, e), "TS_Send"))
            Strip.Items.Add(New ToolStripButton("دریافت", Nothing, Sub(s, e) RaiseEvent Recive_Click(s, e), "TS_Recive"))
            Strip.Items.Add(New ToolStripButton("دریافتی", Nothing, Sub(s, e) RaiseEvent Recives_Click(s, e), "TS_Recives"))
            Strip.Items.Add(New ToolStripButton("ارسالی", Nothing, Sub(s, e) RaiseEvent Recives_Click(s, e), "TS_Sends"))
            Controls.Add(Status)
            Controls.Add(Progress_Send)
            Controls.Add(Progress_Recive)
            Controls.Add(Strip)
        End Sub

        ' -1 hides a progress bar; 0 to 100 shows it at that value.
        Public Property Z_Progress_Value_Send As Integer
            Get
                Return If(Progress_Send.Visible, Progress_Send.Value, -1)
            End Get
            Set(ByVal value As Integer)
                Progress_Send.Visible = value >= 0
                If value >= 0 Then Progress_Send.Value = Math.Min(value, 100)
            End Set
        End Property
        Public Property Z_Progress_Value_Recive As Integer
            Get
                Return If(Progress_Recive.Visible, Progress_Recive.Value, -1)
            End Get
            Set(ByVal value As Integer)
                Progress_Recive.Visible = value >= 0
                If value >= 0 Then Progress_Recive.Value = Math.Min(value, 100)
            End Set
        End Property

        ''' <summary>
        ''' Sends one mail: without an address and a text the send form asks for them. The mail is
        ''' kept in the sent list and Send_Complete is raised with it; no address is an error.
        ''' </summary>
        Public Function Send_One(ByVal MeForm As System.Windows.Forms.Form, ByVal Address As String, ByVal Subject As String, ByVal Body As String, ByVal Attach As String) As Boolean
            If Trim(Address) = "" OrElse Trim(Body) = "" Then
                Using F As New frm_Email_One(Address, Subject, Body, Attach)
                    If F.ShowDialog(MeForm) <> DialogResult.OK Then Return False
                    Address = F.Address.Text : Subject = F.Subject.Text : Body = F.Body.Text : Attach = F.Attach.Text
                End Using
            End If
            Dim Mail As New EmailClass.ZE_Mail With {.Address = Trim(Address), .Subject = Subject, .Body = Body, .Attach = Attach}
            If Mail.Address = "" Then
                RaiseEvent Send_Complete(Mail, True, "نشانی گیرنده معلوم نیست")
                Return False
            End If
            ESH.SMS.Z_Store.Email.Add(False, Mail.Address, Subject, Body, Attach, "در همین رایانه نگه داشته شد")
            Status.Text = "در همین رایانه نگه داشته شد: " & Mail.Address
            RaiseEvent Send_Complete(Mail, False, "")
            Return True
        End Function
    End Class

    Public Class EmailClass
        Public Class ZE_Mail
            Public Address, Subject, Body, Attach As String
        End Class
    End Class

    ' The send form that Send_One opens.
    Friend Class frm_Email_One
        Inherits ESH.SMS.Z_Store_Form
        Friend Address, Subject, Body, Attach As TextBox
        Friend Sub New(ByVal cAddress As String, ByVal cSubject As String, ByVal cBody As String, ByVal cAttach As String)
            MyBase.New("Frm_Email_Send", "ارسال ايميل", False)
            Address = Field("گیرنده", cAddress)
            Subject = Field("موضوع", cSubject)
            Body = Field("متن", cBody)
            Body.Multiline = True : Body.Height = 80
            Attach = Field("پیوست", cAttach)
            Note.Text = Z_Email.No_Server
            AcceptButton = Button("ارسال", Sub() DialogResult = DialogResult.OK)
        End Sub
    End Class
End Namespace
