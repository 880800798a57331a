' Stand-in for ESH.Tools.frm_Update, the online update: there is no update server to ask here, so it says so and answers OK (the program goes on at its version).
Namespace ESH.Tools
    Public Class frm_Update
        Inherits System.Windows.Forms.Form
        Public Sub New(ByVal Name_Software As String, ByVal Version As String, ByVal Lock_Date As String, ByVal Serial As String, ByVal Back_Color1 As Color, ByVal Back_Color2 As Color, ByVal Logo As Object)
            Name = "frm_Update"
            Text = "دریافت آخرین بروزرسانی"
            RightToLeft = RightToLeft.Yes
            RightToLeftLayout = True
            StartPosition = FormStartPosition.CenterParent
            Size = New Size(420, 200)
            BackColor = Back_Color1
            Dim OK As New Button With {.Text = "تایید", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            Controls.Add(New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(8),
                .Text = Name_Software & " " & Version & vbCrLf & "سرور بروزرسانی برای این رایانه تعریف نشده است؛ برنامه با همین نسخه ادامه می دهد."})
            Controls.Add(OK)
            AcceptButton = OK
            CancelButton = OK
        End Sub
    End Class
End Namespace
