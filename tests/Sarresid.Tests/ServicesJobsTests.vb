Imports Sarresid

' The services invoice (menu Mt_KH_Khadamat), through the list the menu opens. Codes 56xx.
Public Class ServicesJobsTests
    ''' <summary>
    ''' Queues the handler for the line dialog before clicking Cmd, because the click opens that
    ''' dialog modally and does not return until it closes. The handler fills the service, count,
    ''' unit price and discount, then saves. The same helper serves both CmdSNew for a new line and
    ''' CmdSEdit for the selected row.
    ''' </summary>
    Private Shared Sub Line(ByVal K As Frm_KH_Khadamat, ByVal Cmd As Button, ByVal Code_KHS As Integer, ByVal Num As Integer, ByVal Price As Integer, ByVal Takhfif As Integer)
        On_Modal(Of Frm_KH_Khadamat_Dtl)(Sub(D)
                                             ' A Code_KHS of 0 leaves the service the dialog
                                             ' already shows. The edit further down relies on this
                                             ' to change only the count of an existing line.
                                             If Code_KHS > 0 Then D.Z_KH_DTL.z_ID = Code_KHS
                                             D.txtNUM.Text = Num : D.Price_Vahed.z_Price = Price : D.Price_Takhfif.z_Price = Takhfif
                                             D.CmdSave.PerformClick()
                                         End Sub)
        ' This click opens the line dialog; the handler queued above fills and saves it, and the
        ' click returns only after that.
        Cmd.PerformClick()
    End Sub
    ''' <summary>
    ''' Saving the invoice opens the automatic voucher dialog modally, so its acceptance has to be
    ''' queued before CmdSave is clicked.
    ''' </summary>
    Private Shared Sub Save_With_Voucher(ByVal K As Frm_KH_Khadamat)
        On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
        K.CmdSave.PerformClick()
    End Sub
    ''' <summary>
    ''' Sums one side of the voucher lines of invoice 5601 for one account; Side is the column name
    ''' itself, Bed for debit or Bes for credit. Passing the sum through Val gives a number string
    ''' such as "1800" for the assertions to compare.
    ''' </summary>
    Private Shared Function Voucher(ByVal Side As String, ByVal Code_H As String) As String
        Return Val(E_Data.Find_Data(Nothing, "Select Sum(" & Side & ") From HS_SSanad Where Code_KH = 5601 And Code_H = '" & Code_H & "'")).ToString
    End Function

    ' A new invoice from the list: no account and no lines are refused with the program's messages;
    ' two lines entered in the line dialog are saved with the header and a voucher (customer debited
    ' the total, each service's account credited its lines); one line's edit follows in both.
    <Fact>
    Public Sub Services_Invoice_Is_Saved_With_Its_Voucher_And_Edited()
        Behind_Lock.Open()
        As_Admin()
        Dim Code_S As Object = E_Data.Find_Data(Nothing, "Select Max(Code_S) From HS_SSanad Where Code_KH = 5601")
        Exec("Delete From HS_SSanad Where Code_KH = @p0", 5601)
        ' On a first run there is no earlier voucher, so Max gives no value, Val yields 0 and the
        ' header delete is skipped.
        If Val(Code_S & "") > 0 Then Exec("Delete From HS_Sanad Where Code_S = @p0", CInt(Code_S))
        Exec("Delete From KH_Khadamat_DTL Where Code_KH = @p0", 5601)
        Exec("Delete From KH_Khadamat Where Code_KH = @p0", 5601)
        ' Both service definitions are removed and inserted again below, so their accounts and
        ' unit are the same on every run.
        Exec("Delete From KH_T_DTL Where Code_KHS In (5601, 5602)")
        ' Account 5601 is the customer; 5602 and 5603 are the accounts the two services post to.
        ' Each one is deleted before it is inserted, so a rerun finds exactly these rows.
        For Each H As String In {"5601", "5602", "5603"}
            Exec("Delete From H_Hesab Where Code_H = @p0", H)
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
        Next
        Exec("Delete From A_Vahed Where Code_VH = @p0", 56)
        Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(@p0,@p1)", 56, "ساعت")
        ' Service 5601 posts to account 5602 and service 5602 to account 5603. These links produce
        ' the two credit sides checked further down.
        Exec("Insert Into KH_T_DTL(Code_KHS,Name_KHS,Code_VH,Code_H,BGN) Values(@p0,@p1,56,@p2,1)", 5601, "نصب", "5602")
        Exec("Insert Into KH_T_DTL(Code_KHS,Name_KHS,Code_VH,Code_H,BGN) Values(@p0,@p1,56,@p2,1)", 5602, "تعمير", "5603")

        ' The list is shown modelessly so that its CmdNew, clicked later, can open the invoice
        ' form modally into the handler queued next.
        Dim L As New Frm_MSH(Z_SH.Ze_Noe_Main.zn_KH_Khadamat, False, Nothing, Nothing)
        L.Show()
        Dim No_Account As String = Nothing, No_Line As String = Nothing, Caption As String = Nothing
        On_Modal(Of Frm_KH_Khadamat)(Sub(K)
                                         ' Code, cash flag and name are filled but the account is
                                         ' left empty, so the first save must be refused.
                                         K.txtCode.Text = "5601" : K.CHB_Mal.Checked = False : K.TxtName.Text = "مشتري 5601"
                                         ' Cleared so the message read after the save can only
                                         ' come from that save.
                                         E_Error.Last_Message = ""
                                         K.CmdSave.PerformClick()
                                         ' The account box's caption is kept so the assertion can
                                         ' check that the refusal names the missing field without
                                         ' spelling its text here.
                                         No_Account = E_Error.Last_Message : Caption = K.Z_S_Hesab.z_Caption.Trim
                                         ' With the account set, the next save is refused only for
                                         ' having no lines.
                                         K.Z_S_Hesab.z_ID = "5601"
                                         E_Error.Last_Message = ""
                                         K.CmdSave.PerformClick()
                                         No_Line = E_Error.Last_Message
                                         ' 2 x (1000 - 100) = 1800 and 3 x 500 = 1500.
                                         Line(K, K.CmdSNew, 5601, 2, 1000, 100)
                                         Line(K, K.CmdSNew, 5602, 3, 500, 0)
                                         Save_With_Voucher(K)
                                     End Sub)
        ' Runs the whole queued handler. The list's data source, checked below, then holds the new
        ' invoice.
        L.CmdNew.PerformClick()
        Assert.Contains(Caption, No_Account)
        Assert.Contains("اقلام فاكتور", No_Line)
        Assert.Contains(5601L, CType(L.DGW.DataSource, DataView).Cast(Of DataRowView).Select(Function(R) CLng(R("Code_KH"))))
        L.Close()
        ' The header total is 1800 + 1500 = 3300.
        Assert.Equal("3300", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From KH_Khadamat Where Code_KH = 5601")).ToString)
        Assert.Equal("مشتري 5601", E_Data.Find_Data(Nothing, "Select Name_KH From KH_Khadamat Where Code_KH = 5601") & "")
        Assert.Equal("2", E_Data.Find_Data(Nothing, "Select Count(*) From KH_Khadamat_DTL Where Code_KH = 5601") & "")
        ' The customer is debited the whole 3300; each service account is credited only its own
        ' lines, 1800 on 5602 and 1500 on 5603.
        Assert.Equal("3300", Voucher("Bed", "5601"))
        Assert.Equal("1800", Voucher("Bes", "5602"))
        Assert.Equal("1500", Voucher("Bes", "5603"))

        ' The saved invoice, as the list's Edit opens it: the second line to 4 hours.
        Dim KE As New Frm_KH_Khadamat
        ' Setting TableCode before Show loads the saved invoice 5601, as the list's Edit does.
        KE.TableCode = 5601
        KE.Show()
        Assert.Equal("5601", KE.Z_S_Hesab.z_ID & "")
        ' Its print lists the header and both lines.
        Dim Printed As New List(Of Integer)
        ' The print preview's first two tab pages hold the header table and the lines table; their
        ' row counts are expected to be 1 and 2.
        On_Modal(Of Form)(Sub(R) Printed.AddRange(R.Controls.OfType(Of TabControl).Single.TabPages.Cast(Of TabPage).Take(2).Select(Function(P) CType(P.Controls(0).Tag, DataTable).Rows.Count)))
        KE.cmdPrint.PerformClick()
        Assert.Equal({1, 2}, Printed)
        ' Row 1 is the second line, service 5602. Changing its count from 3 to 4 gives 4 x 500 =
        ' 2000, and the remainder becomes 1800 + 2000 = 3800.
        KE.DGW.CurrentCell = KE.DGW.Rows(1).Cells(1)
        Line(KE, KE.CmdSEdit, 0, 4, 500, 0)
        Assert.Equal(3800, KE.Price_Mandeh.z_Price)
        ' The first line's total typed (then Enter) for 3 hours at its discount of 100: a unit price of 1800 / 3 + 100 = 700.
        KE.DGW.CurrentCell = KE.DGW.Rows(0).Cells(1)
        On_Modal(Of Frm_KH_Khadamat_Dtl)(Sub(D)
                                             D.txtNUM.Text = 3 : D.Price_Jame.z_Price = 1800
                                             ' OnKeyPress is protected, so the Enter key is raised
                                             ' through reflection on the total box. The dialog
                                             ' then works back from the total to the unit price:
                                             ' 1800 / 3 + 100 = 700.
                                             GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D.Price_Jame, {New KeyPressEventArgs(ChrW(13))})
                                             D.CmdSave.PerformClick()
                                         End Sub)
        KE.CmdSEdit.PerformClick()
        ' The first line still totals 3 x (700 - 100) = 1800, so the remainder stays 3800.
        Assert.Equal(3800, KE.Price_Mandeh.z_Price)
        Save_With_Voucher(KE)
        KE.Close()
        ' The edits replaced lines rather than adding new ones, so there are still 2.
        Assert.Equal("2", E_Data.Find_Data(Nothing, "Select Count(*) From KH_Khadamat_DTL Where Code_KH = 5601") & "")
        Assert.Equal("3800", Val(E_Data.Find_Data(Nothing, "Select Price_Kol From KH_Khadamat Where Code_KH = 5601")).ToString)
        Assert.Equal("3800", Voucher("Bed", "5601"))
        ' Account 5603 is now credited 4 x 500 = 2000, the edited count at the same price.
        Assert.Equal("2000", Voucher("Bes", "5603"))
        ' The stored Price is the computed unit price, not the typed total of 1800.
        Assert.Equal("700", Val(E_Data.Find_Data(Nothing, "Select Price From KH_Khadamat_DTL Where Code_KH = 5601 And Code_KHS = 5601")).ToString)
    End Sub
End Class
