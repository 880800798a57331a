Imports Sarresid
Imports Sarresid.MdlsPoblic

''' <summary>The program's send path (Mdls_SMS): to whom a message goes and how it shows in the sent list.</summary>
Public Class SmsTests

    ''' <summary>The sample period, with one account that has a mobile.</summary>
    Private Shared Sub Open_Period()
        Behind_Lock.Open()
        Assert.True(E_Data.Sql_Command(Nothing, "Delete From H_Sarfasl Where Code_SF = 4712", True))
        Assert.True(E_Data.Sql_Command(Nothing, "Insert Into H_Sarfasl (Code_SF,Name_SF,IS_SFM,Mobile_SF,SF_SMS_Name,Serial_SF) Values(4712,N'حساب پيامك',0,'09351112233','','')", True))
    End Sub

    ''' <summary>The row of the sent list (as the menu opens it for that kind of message) that holds the text.</summary>
    Private Shared Function Sent(ByVal Noe_Form As Integer, ByVal Matn As String) As DataRow
        Using F As New ESH.SMS.frm_SMS_Recive_List(Sarresid.My.MyProject.Forms.MdiMainForm.Z_SMS1, False, MDL_SMS_Set_List(Noe_Form))
            Dim T As DataTable = F.Controls.OfType(Of DataGridView).First.DataSource
            Return T.Select("Matn = '" & Matn & "'").Single
        End Using
    End Function

    ' An invoice message goes to the number its caller found, under the invoice's code, as an invoice message.
    <Fact>
    Public Sub Invoice_Message_Shows_In_Sent_List_With_Its_Number()
        Dim Matn As String = "فاكتور " & Guid.NewGuid.ToString("N")
        Assert.True(MDL_SMS_Send_Save(Nothing, 2, 4711, "09121234567", Matn))
        Dim R As DataRow = Sent(2, Matn)
        Assert.Equal("09121234567", R("Mobile"))
        Assert.Equal("4711", R("Code_CRM"))
        Assert.Equal(SMS_Faktor_.Caption, R("Kind"))
    End Sub

    ' An account message goes to the account's stored mobile, not to the number passed in.
    <Fact>
    Public Sub Account_Message_Goes_To_The_Stored_Mobile()
        Open_Period()
        Dim Matn As String = "حساب " & Guid.NewGuid.ToString("N")
        Assert.True(MDL_SMS_Send_Save(Nothing, 1, 4712, "09120000000", Matn))
        Dim R As DataRow = Sent(1, Matn)
        Assert.Equal("09351112233", R("Mobile"))
        Assert.Equal(SMS_Sarfasl_.Caption, R("Kind"))
    End Sub

    ' The sent-SMS report from the menu: its print button shows the rows it lists in the report preview.
    <Fact>
    Public Sub Sent_Report_Prints_Its_Rows_In_The_Preview()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Dim Matn As String = "گزارش " & Guid.NewGuid.ToString("N")
        Assert.True(MDL_SMS_Send_Save(Nothing, 2, 4711, "09121234567", Matn))
        Dim Rows As DataTable = Nothing
        On_Modal(Of ESH.SMS.frm_SMS_G_Send)(Sub(R)
                                                On_Modal(Of Frm_Prv)(Sub(P) Rows = P.Report)
                                                R.Controls.OfType(Of FlowLayoutPanel).SelectMany(Function(B) B.Controls.OfType(Of Button)).Single(Function(B) B.Text = "چاپ").PerformClick()
                                            End Sub)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_SMS_G_Send.PerformClick()
        Assert.True(Rows IsNot Nothing, E_Error.Last_Message)
        Assert.Equal("09121234567", Rows.Select("Matn = '" & Matn & "'").Single()("Mobile"))
    End Sub
End Class
