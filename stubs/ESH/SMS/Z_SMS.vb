' Stand-in for ESH.SMS.Z_SMS (the SMS strip on the main form, over a modem or an internet panel) and ESH.SMS.ZE_SMS: with neither here, each message is kept in the local store and nothing leaves the machine.
Namespace ESH.SMS
    Public Class Z_SMS
        Inherits System.Windows.Forms.UserControl
        Public Event SMS_Send_Event(ByVal Message As String, ByVal Is_Error As Boolean, ByVal Str_Error As String)
        Public Event Setting_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Send_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Public Event Recives_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Friend Const No_Device As String = "مودم یا سامانه پیامک در این رایانه نیست؛ پیامها در همین رایانه نگه داشته می شوند"
        Friend Const Kept As String = "در همین رایانه نگه داشته شد"
        ' The users the strip may name as senders (set by the main form's designer).
        Public Property SQL_User_List As String
        Private ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .RightToLeft = RightToLeft.Yes}
        Private ReadOnly Progress As New ProgressBar With {.Dock = DockStyle.Bottom, .Visible = False}
        Private ReadOnly Status As New Label With {.Dock = DockStyle.Fill, .RightToLeft = RightToLeft.Yes}

        Public Sub New()
            ' Each button raises its event with itself as sender: the main form tells them apart by Name.
            Strip.Items.Add(New ToolStripButton("مودم", Nothing, Sub(s, e) RaiseEvent Setting_Click(s, e), "TS_Modem"))
            Strip.Items.Add(New ToolStripButton("تنظیمات", Nothing, Sub(s, e) RaiseEvent Setting_Click(s, e), "TS_Setting"))
            Strip.Items.Add(New ToolStripButton("ارسال", Nothing, Sub(s, e) RaiseEvent Send_Click(s, e), "TS_Send"))
            Strip.Items.Add(New ToolStripButton("دریافتی", Nothing, Sub(s, e) RaiseEvent Recives_Click(s, e), "TS_Recives"))
            Controls.Add(Status)
            Controls.Add(Progress)
            Controls.Add(Strip)
            Status.Text = "پیامک"
        End Sub

        ' -1 hides the progress bar; 0 to 100 shows it at that value.
        Public Property Z_Progress_Value As Integer
            Get
                Return If(Progress.Visible, Progress.Value, -1)
            End Get
            Set(ByVal value As Integer)
                Progress.Visible = value >= 0
                If value >= 0 Then Progress.Value = Math.Min(value, 100)
            End Set
        End Property

        ' There is no modem or panel to open: says so on the strip and answers False.
        Public Function Connect(ByVal MeForm As System.Windows.Forms.Form, ByVal Port As Integer) As Boolean
            Status.Text = No_Device
            Return False
        End Function

        ' Nothing can arrive without a panel: reports it through SMS_Send_Event and, unless silent, to the user.
        Public Sub Recive_Internet(ByVal Is_Silent As Boolean)
            RaiseEvent SMS_Send_Event("", True, No_Device)
            If Not Is_Silent Then MsgBox(No_Device, MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.MsgBoxRtlReading)
        End Sub

        ''' <summary>
        ''' Sends one message: kept in the sent list with its number, text, record code and kind (the
        ''' last entry of X_SMS, whose table the record code is from), then SMS_Send_Event. Without a
        ''' text the send form asks for number and text; a text without a number is an error.
        ''' The three trailing numbers are passed as 0 by the program and not used here.
        ''' </summary>
        Public Function One_Send(ByVal MeForm As System.Windows.Forms.Form, ByVal X_SMS As ESH.Public.Magic_SMS(), ByVal Code_CRM As Long, ByVal Mobile As String, ByVal Matn As String, ByVal x1 As Long, ByVal x2 As Long, ByVal x3 As Long) As Boolean
            If Trim(Matn) = "" Then
                Using F As New frm_SMS_One(Mobile, Matn)
                    If F.ShowDialog(MeForm) <> DialogResult.OK Then Return False
                    Mobile = F.Mobile.Text : Matn = F.Matn.Text
                End Using
            End If
            If Trim(Mobile) = "" Then
                RaiseEvent SMS_Send_Event(Matn, True, "شماره همراه گیرنده معلوم نیست")
                Return False
            End If
            Dim Kind As String = ""
            If X_SMS IsNot Nothing AndAlso X_SMS.Length > 0 Then Kind = X_SMS(X_SMS.Length - 1).Caption
            Z_Store.SMS.Add(False, Trim(Mobile), Matn, Code_CRM, Kind, Kept)
            Status.Text = Kept & ": " & Trim(Mobile)
            RaiseEvent SMS_Send_Event(Matn, False, "")
            Return True
        End Function
    End Class

    Public Class ZE_SMS
    End Class

    ' The send form that One_Send opens when it has no text.
    Friend Class frm_SMS_One
        Inherits Z_Store_Form
        Friend Mobile, Matn As TextBox
        Friend Sub New(ByVal cMobile As String, ByVal cMatn As String)
            MyBase.New("Frm_SMS_One", "ارسال پیامک", False)
            Mobile = Field("شماره همراه", cMobile)
            Matn = Field("متن پیام", cMatn)
            Matn.Multiline = True : Matn.Height = 80
            Note.Text = Z_SMS.No_Device
            AcceptButton = Button("ارسال", Sub() DialogResult = DialogResult.OK)
        End Sub
    End Class
End Namespace
