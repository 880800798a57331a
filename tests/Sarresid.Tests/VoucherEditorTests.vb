Imports Sarresid

' The voucher editor of the default setting: Frm_HS_Sanad, its lines through the line
' dialog Frm_HS_Sabt_New. Records: group 7601, accounts 7601 and 7602, vouchers 7601 and 7602.
Public Class VoucherEditorTests

    Private Shared Function Scalar(ByVal Sql As String) As Object
        Return E_Data.Find_Data(Load_Form, Sql)
    End Function
    Private Shared Sub Open()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Assert.True(Exec("Update HS_Setting Set IS_Sanad_List = 0"))
        Assert.True(Exec("Delete From HS_Open"))
        Assert.True(Exec("Delete From HS_SSanad Where Code_S In (7601,7602)"))
        Assert.True(Exec("Delete From HS_Sanad Where Code_S In (7601,7602)"))
        Assert.True(Exec("Delete From H_Hesab Where Code_H In ('7601','7602')"))
        Assert.True(Exec("Delete From H_Groh Where Code_Groh = 7601"))
        If Scalar("Select Code_Sath From H_Sotoh Where Code_Sath = 1") Is Nothing Then Assert.True(Exec("Insert Into H_Sotoh Values(1,'كل',4,0)"))
        MDL_Hesab_Sotoh_Load(Load_Form)
        Assert.True(Exec("Insert Into H_Groh Values(7601,'گروه 7601',1,1)"))
        For Each H As String In {"7601", "7602"}
            Assert.True(Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath,Code_Groh) Values(@p0,@p1,@p0,@p0,1,7601)", H, "حساب " & H))
        Next
    End Sub

    ' One line through the dialog that the button opens: the account (none: as loaded), the amounts
    ' and a description, saved with the dialog's own button.
    Private Shared Sub Line(ByVal Button As Button, ByVal Code_H As String, ByVal Bed As Long, ByVal Bes As Long)
        On_Modal(Of Frm_HS_Sabt_New)(
            Sub(D)
                If Code_H IsNot Nothing Then D.Z_Hesab1.z_ID = Code_H
                D.Price_Bed.z_Price = Bed : D.Price_Bes.z_Price = Bes
                D.txtSharh.Text = "ثبت " & Bed & "/" & Bes
                D.CmdSave.PerformClick()
            End Sub)
        Button.PerformClick()
    End Sub
    Private Shared Function Lines() As String
        Dim DS As New DataSet
        Assert.True(E_Data.Open_Data(Load_Form, DS, "Select Code_H,Bed,Bes From HS_SSanad Where Code_S In (7601,7602) Order By ID_SS"))
        Return String.Join(" ", DS.Tables(0).Rows.Cast(Of DataRow).Select(Function(R) R(0).ToString.Trim & ":" & R(1) & "/" & R(2)))
    End Function

    ' A new voucher from the menu: two lines, one put between them, one edited; the totals follow,
    ' the unbalanced voucher is refused and the balanced one saved in the lines' order. With the
    ' setting at 1 the menu opens the list editor instead.
    <Fact>
    Public Sub New_Voucher_From_The_Menu_Takes_Its_Lines_Through_The_Dialog()
        Open()
        Dim Totals As New List(Of String)
        On_Modal(Of Frm_HS_Sanad)(
            Sub(S)
                S.txtCode.Text = "7601" : S.txtSharh.Text = "سند 7601" : S.ComboBox1.SelectedIndex = 2
                Line(S.CmdSNew, "7601", 500, 0)
                Line(S.CmdSNew, "7602", 0, 300)
                S.MSH.CurrentRowIndex = 1
                Line(S.CmdSMid, "7602", 0, 100)
                Totals.Add(S.TxtBed.z_Price & "/" & S.TxtBes.z_Price)
                S.CmdSave.PerformClick()
                Totals.Add(E_Error.Last_Message)
                S.MSH.CurrentRowIndex = 2
                Line(S.CmdSEdit, Nothing, 0, 400)
                Totals.Add(S.TxtBed.z_Price & "/" & S.TxtBes.z_Price)
                S.CmdSave.PerformClick()
                E_Error.Answer = MsgBoxResult.Yes ' a voucher left unsaved closes
            End Sub)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_H_ST_Sanad.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        Assert.Equal({"500/400", "سند شما تراز نمي باشد", "500/500"}, Totals)
        Assert.Equal("7601:500/0 7602:0/100 7602:0/400", Lines())
        ' With the setting at 1 the menu opens the list editor.
        Assert.True(Exec("Update HS_Setting Set IS_Sanad_List = 1"))
        Dim Shown As Type = Nothing
        On_Modal(Of Frm_HS_Sanad_L)(Sub(S) Shown = S.GetType)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_H_ST_Sanad.PerformClick()
        Assert.True(Exec("Update HS_Setting Set IS_Sanad_List = 0"))
        Assert.Equal(GetType(Frm_HS_Sanad_L), Shown)
    End Sub

    ' A saved voucher opened from the voucher list is marked open, and another user's edit of it is
    ' refused with the program's message; a line put between the loaded lines, one deleted and one
    ' added keep their places when saved under a new number, and closing frees the voucher.
    <Fact>
    Public Sub Voucher_Open_From_The_List_Is_Refused_To_Another_User()
        Open()
        Assert.True(Exec("Insert Into HS_Sanad(Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_SYS) Values(7601,@p0,'سند 7601',1,1,10,90,1,1)", Dore_S_Date))
        Assert.True(Exec("Insert Into HS_SSanad(Code_S,Code_H,Sharh,Bed,Bes,Source,BGN) Values(7601,'7601','ثبت',500,0,90,1)"))
        Assert.True(Exec("Insert Into HS_SSanad(Code_S,Code_H,Sharh,Bed,Bes,Source,BGN) Values(7601,'7602','ثبت',0,500,90,1)"))
        Dim Said As New List(Of String)
        On_Modal(Of Frm_MSH)(
            Sub(L)
                L.DGW.CurrentCell = L.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_S").Value & "") = 7601).Cells(0)
                On_Modal(Of Frm_HS_Sanad)(
                    Sub(S)
                        Dim User_1 = ESH_User.z_User
                        ESH_User.z_User.Code_User = 2 ' another administrator
                        On_Modal(Of Frm_HS_Sanad)(Sub(B) Said.Add(B.CmdSave.Visible.ToString))
                        Mdl_Edit_Sanad(S, 7601, 0)
                        Said.Add(E_Error.Last_Message)
                        ESH_User.z_User = User_1
                        S.MSH.CurrentRowIndex = 1
                        Line(S.CmdSMid, "7601", 0, 200)
                        S.MSH.CurrentRowIndex = 2
                        E_Error.Answer = MsgBoxResult.Yes
                        S.CmdSDelete.PerformClick()
                        E_Error.Answer = MsgBoxResult.Ok
                        Line(S.CmdSNew, "7602", 0, 300)
                        S.txtCode.Text = "7602"
                        S.CmdSave.PerformClick()
                        E_Error.Answer = MsgBoxResult.Yes ' a voucher left unsaved closes
                    End Sub)
                L.CmdEdit.PerformClick()
            End Sub)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_H_ST_Asnad.PerformClick()
        E_Error.Answer = MsgBoxResult.Ok
        Assert.Equal({"False", "اين سند توسط کاربر دیگری در حال اصلاح می باشد و توسط شما قابل تغيير نمي باشد"}, Said)
        Assert.Equal("7601:500/0 7601:0/200 7602:0/300", Lines())
        Assert.Null(Scalar("Select Code_S From HS_Open"))
    End Sub
End Class
