Partial Public Class Frm_A_G_Report
    Inherits ESH.Tools.Form

    ''' <summary>Each criterion's tick enables its fields and their labels.</summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles CHB_Anbar.CheckedChanged, CHB_Code.CheckedChanged, CHB_Date.CheckedChanged, CHB_Faktor.CheckedChanged, CHB_Groh.CheckedChanged,
                CHB_Hazine.CheckedChanged, CHB_Kala.CheckedChanged, CHB_Maliat.CheckedChanged, CHB_Mojody.CheckedChanged, CHB_Morakab.CheckedChanged,
                CHB_NoeKala.CheckedChanged, CHB_NoeSanad.CheckedChanged, CHB_Person.CheckedChanged, CHB_Project.CheckedChanged, CHB_S_Groh.CheckedChanged,
                CHB_S_Raste.CheckedChanged, CHB_Sanad.CheckedChanged, CHB_Shobe.CheckedChanged, CHB_Tabaghe.CheckedChanged, CHB_User.CheckedChanged, CHB_Vahed.CheckedChanged
        ' sender is late-bound, so Checked and Name are looked up at run time on whichever check
        ' box fired. Its tick C is copied to every control of that criterion, so unticking
        ' disables the fields and their labels together. CHB_Morakab is handled too, but no Case
        ' below matches it, so its tick changes no control.
        Dim C As Boolean = sender.Checked
        Select Case sender.name
            ' A range criterion has a from-control (1), a to-control (2) and their labels, all
            ' switched together. Report_Where reads both ends into one Between.
            Case CHB_Kala.Name : Z_S_Kala1.Enabled = C : Z_S_Kala2.Enabled = C : lblAz11.Enabled = C : lblTa11.Enabled = C
            Case CHB_Vahed.Name : Z_S_Vahed1.Enabled = C : Z_S_Vahed2.Enabled = C : lblAz12.Enabled = C : lblTa12.Enabled = C
            Case CHB_Groh.Name : Z_S_Groh1.Enabled = C : Z_S_Groh2.Enabled = C : lblAz13.Enabled = C : lblTa13.Enabled = C
            Case CHB_Tabaghe.Name : Z_S_Tabaghe1.Enabled = C : Z_S_Tabaghe2.Enabled = C : lblAz14.Enabled = C : lblTa14.Enabled = C
            Case CHB_NoeKala.Name : Z_S_Noe1.Enabled = C : Z_S_Noe2.Enabled = C : lblAz16.Enabled = C : lblTa16.Enabled = C
            Case CHB_Anbar.Name : Z_S_Anbar1.Enabled = C : Z_S_Anbar2.Enabled = C : lblAz17.Enabled = C : lblTa17.Enabled = C
            Case CHB_Person.Name : Z_Person1.Enabled = C : Z_Person2.Enabled = C : lblPersonAz.Enabled = C : lblPersonTA.Enabled = C
            Case CHB_Code.Name : TxTCode1.Enabled = C : TxTCode2.Enabled = C : lblAz1.Enabled = C : lblTa1.Enabled = C
            Case CHB_Date.Name : Z_Date1.Enabled = C : Z_Date2.Enabled = C : lblAz2.Enabled = C : lblTa2.Enabled = C
            Case CHB_Mojody.Name : txtMojody1.Enabled = C : txtMojody2.Enabled = C : lblAz3.Enabled = C : lblTa3.Enabled = C
            Case CHB_Sanad.Name : txtSanad1.Enabled = C : txtSanad2.Enabled = C : lblSanad_Az.Enabled = C : lblSanad_Ta.Enabled = C
            Case CHB_S_Groh.Name : Z_SL_Groh1.Enabled = C : Z_SL_Groh2.Enabled = C : lblaz_SG.Enabled = C : lblta_SG.Enabled = C
            Case CHB_S_Raste.Name : Z_SL_Raste1.Enabled = C : Z_SL_Raste2.Enabled = C : lblaz_SR.Enabled = C : lblTa_SR.Enabled = C
            Case CHB_Project.Name : Z_Project1.Enabled = C : Z_Project2.Enabled = C : lblAz5.Enabled = C : lblTa5.Enabled = C
            Case CHB_Hazine.Name : Z_Hazineh1.Enabled = C : Z_Hazineh2.Enabled = C : lblAz6.Enabled = C : lblTa6.Enabled = C
            ' A single-choice criterion has only its combo to switch.
            Case CHB_Faktor.Name : CMB_Faktor.Enabled = C
            Case CHB_NoeSanad.Name : CMB_Noe.Enabled = C
            Case CHB_User.Name : CMB_User.Enabled = C
            Case CHB_Maliat.Name : CMB_Maliat.Enabled = C
            Case CHB_Shobe.Name : Z_SH_Shobe.Enabled = C
        End Select
    End Sub

    ''' <summary>The Noe_F of each CMB_Faktor item, in its order (as Frm_A_G_Kardex reads it).</summary>
    Private Shared ReadOnly Noe_Faktor_List() As Integer = {11, 21, 12, 22, 30, 31, 40}

    ''' <summary>A condition text's values are numbers (Val) or quoted text, as the report is kept as a view.</summary>
    Private Shared Function Quoted(ByVal Text As String) As String
        ' Each apostrophe is doubled so a quote in the text cannot end the literal: a'b becomes
        ' 'a''b'.
        Return "'" & Replace(Text, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' The ticked criteria: on the documents (Where_F, columns of A_Mojody_List), on the invoice
    ''' headers (Where_A, columns of A_Faktor), on the goods (Where_K, columns of A_T_Kala as K) and on
    ''' the stock left (Having); Filter is their text for the report's heading.
    ''' </summary>
    Private Sub Report_Where(ByRef Where_F As String, ByRef Where_A As String, ByRef Where_K As String, ByRef Having As String, ByRef Filter As String)
        ' All five outputs are reset first, so text from an earlier call never carries over. Each
        ' condition starts with " AND ", so a caller must put it after a clause that already
        ' holds, such as Where 1 = 1 or Having 1 = 1.
        Where_F = "" : Where_A = "" : Where_K = "" : Having = "" : Filter = ""
        ' Val turns the picked codes into numbers, and an empty code becomes 0. For example, 100
        ' and 250 give " AND K.Code_K Between 100 AND 250". Filter shows the codes as they were
        ' picked.
        If CHB_Kala.Checked Then Where_K &= " AND K.Code_K Between " & Val(Z_S_Kala1.z_ID) & " AND " & Val(Z_S_Kala2.z_ID) : Filter &= CHB_Kala.Text & " " & Z_S_Kala1.z_ID & " - " & Z_S_Kala2.z_ID & vbCrLf
        If CHB_Vahed.Checked Then Where_K &= " AND K.Code_VH Between " & Val(Z_S_Vahed1.z_ID) & " AND " & Val(Z_S_Vahed2.z_ID) : Filter &= CHB_Vahed.Text & " " & Z_S_Vahed1.z_ID & " - " & Z_S_Vahed2.z_ID & vbCrLf
        If CHB_Groh.Checked Then Where_K &= " AND K.Code_A_Groh Between " & Val(Z_S_Groh1.ID) & " AND " & Val(Z_S_Groh2.ID) : Filter &= CHB_Groh.Text & " " & Z_S_Groh1.ID & " - " & Z_S_Groh2.ID & vbCrLf
        If CHB_Tabaghe.Checked Then Where_K &= " AND K.Code_AT Between " & Val(Z_S_Tabaghe1.z_ID) & " AND " & Val(Z_S_Tabaghe2.z_ID) : Filter &= CHB_Tabaghe.Text & " " & Z_S_Tabaghe1.z_ID & " - " & Z_S_Tabaghe2.z_ID & vbCrLf
        If CHB_NoeKala.Checked Then Where_K &= " AND K.Code_A_KNoe Between " & Val(Z_S_Noe1.z_ID) & " AND " & Val(Z_S_Noe2.z_ID) : Filter &= CHB_NoeKala.Text & " " & Z_S_Noe1.z_ID & " - " & Z_S_Noe2.z_ID & vbCrLf
        ' Composite goods are the ones production makes.
        If CHB_Morakab.Checked Then Where_K &= " AND K.Code_K In (Select Code_K From A_Tolid)" : Filter &= CHB_Morakab.Text & vbCrLf

        ' Where_F conditions carry no table prefix because they run inside the subqueries on
        ' A_Mojody_List built by Mojodi_SQL and cmd_Report_Faktor_Click.
        If CHB_Anbar.Checked Then Where_F &= " AND Code_AN Between " & Val(Z_S_Anbar1.z_ID) & " AND " & Val(Z_S_Anbar2.z_ID) : Filter &= CHB_Anbar.Text & " " & Z_S_Anbar1.z_ID & " - " & Z_S_Anbar2.z_ID & vbCrLf
        ' Dates go in as quoted text through Quoted rather than through Val.
        If CHB_Date.Checked Then Where_F &= " AND Date_F Between " & Quoted(Z_Date1.Text) & " AND " & Quoted(Z_Date2.Text) : Filter &= CHB_Date.Text & " " & Z_Date1.Text & " - " & Z_Date2.Text & vbCrLf
        ' The number shown on an invoice is its code without the two digits of its kind.
        If CHB_Code.Checked Then Where_F &= " AND CAST(Substring(ltrim(Code_F),3,12) as BIGINT) Between " & Val(TxTCode1.Text) & " AND " & Val(TxTCode2.Text) : Filter &= CHB_Code.Text & " " & TxTCode1.Text & " - " & TxTCode2.Text & vbCrLf
        ' The selected index picks the Noe_F from Noe_Faktor_List, so the combo's items and that
        ' list must keep the same order. For example, index 2 gives " AND Noe_F = 12".
        If CHB_Faktor.Checked And CMB_Faktor.SelectedIndex >= 0 Then Where_F &= " AND Noe_F = " & Noe_Faktor_List(CMB_Faktor.SelectedIndex) : Filter &= CMB_Faktor.Text & vbCrLf
        ' Temporary documents have BGN 0, final ones 1, and rial-valued ones BGM 2 or more.
        If CHB_NoeSanad.Checked Then
            ' Any other index, including -1 when nothing is picked, adds no condition, yet the
            ' combo's text still goes into Filter.
            Select Case CMB_Noe.SelectedIndex
                Case 0 : Where_F &= " AND XBGN = 0"
                Case 1 : Where_F &= " AND XBGN = 1"
                Case 2 : Where_F &= " AND BGM >= 2"
            End Select
            Filter &= CMB_Noe.Text & vbCrLf
        End If

        ' The combo's index counts up from the user's own level. A user at level 3 who picks index
        ' 2 gets Level_U = 5. Frm_HS_Auto.L_Data does the reverse, subtracting the level to find
        ' the index.
        If CHB_User.Checked Then Where_A &= " AND Level_U = " & CMB_User.SelectedIndex + ESH_User.z_User.Level_User : Filter &= CHB_User.Text & " " & CMB_User.Text & vbCrLf
        If CHB_Person.Checked Then Where_A &= " AND Code_AP Between " & Val(Z_Person1.z_ID) & " AND " & Val(Z_Person2.z_ID) : Filter &= CHB_Person.Text & " " & Z_Person1.z_ID & " - " & Z_Person2.z_ID & vbCrLf
        If CHB_Sanad.Checked Then Where_A &= " AND Price_Kol Between " & Val(txtSanad1.Text) & " AND " & Val(txtSanad2.Text) : Filter &= CHB_Sanad.Text & " " & txtSanad1.Text & " - " & txtSanad2.Text & vbCrLf
        ' Index 1 asks for IS_Mal = 1; any other index asks for 0. A null IS_Mal counts as 0.
        If CHB_Maliat.Checked Then Where_A &= " AND isnull(IS_Mal,0) = " & IIf(CMB_Maliat.SelectedIndex = 1, 1, 0) : Filter &= CMB_Maliat.Text & vbCrLf
        If CHB_Project.Checked Then Where_A &= " AND Code_Pr Between " & Val(Z_Project1.z_ID) & " AND " & Val(Z_Project2.z_ID) : Filter &= CHB_Project.Text & " " & Z_Project1.z_ID & " - " & Z_Project2.z_ID & vbCrLf
        If CHB_Hazine.Checked Then Where_A &= " AND Code_Hz Between " & Val(Z_Hazineh1.z_ID) & " AND " & Val(Z_Hazineh2.z_ID) : Filter &= CHB_Hazine.Text & " " & Z_Hazineh1.z_ID & " - " & Z_Hazineh2.z_ID & vbCrLf
        ' The group and line ranges each add their own subquery on Code_SF, so when both are
        ' ticked an invoice must meet both.
        If CHB_S_Groh.Checked Then Where_A &= " AND Code_SF In (Select Code_SF From H_Sarfasl Where ID_H_SFG Between " & Val(Z_SL_Groh1.z_ID) & " AND " & Val(Z_SL_Groh2.z_ID) & ")" : Filter &= CHB_S_Groh.Text & " " & Z_SL_Groh1.z_ID & " - " & Z_SL_Groh2.z_ID & vbCrLf
        If CHB_S_Raste.Checked Then Where_A &= " AND Code_SF In (Select Code_SF From H_Sarfasl Where ID_H_SFR Between " & Val(Z_SL_Raste1.z_ID) & " AND " & Val(Z_SL_Raste2.z_ID) & ")" : Filter &= CHB_S_Raste.Text & " " & Z_SL_Raste1.z_ID & " - " & Z_SL_Raste2.z_ID & vbCrLf
        ' The user's own branch unless another is ticked.
        If CHB_Shobe.Checked Then
            ' A picked branch replaces the default branch condition. The column is written as
            ' A_Faktor.Code_Shobe because Where_A ends up in queries on A_Faktor.
            Where_A &= " AND A_Faktor.Code_Shobe = " & Val(Z_SH_Shobe.z_ID) : Filter &= CHB_Shobe.Text & " " & Z_SH_Shobe.Text & vbCrLf
        Else
            ' The default branch condition comes from SMA_Shobe_Filter and is appended to Where_A
            ' as it is returned.
            Where_A &= SMA_Shobe_Filter("A_Faktor", False)
        End If

        ' Having conditions test sums of F, so they only make sense in Mojodi_SQL's grouped query.
        ' The stock left is the sum in minus the sum out: 40 in and 15 out leave 25, which a range
        ' of 10 to 30 keeps.
        If CHB_Mojody.Checked Then Having &= " AND isnull(Sum(F.Num_V),0) - isnull(Sum(F.Num_S),0) Between " & Val(txtMojody1.Text) & " AND " & Val(txtMojody2.Text) : Filter &= CHB_Mojody.Text & " " & txtMojody1.Text & " - " & txtMojody2.Text & vbCrLf
        ' CHB_Zero is read here but not listed in CheckBox_CheckedChanged, since it has no fields
        ' to enable.
        If CHB_Zero.Checked Then Having &= " AND isnull(Sum(F.Num_V),0) - isnull(Sum(F.Num_S),0) <> 0" : Filter &= CHB_Zero.Text & vbCrLf
    End Sub

    ''' <summary>
    ''' The stock report's query, kind by kind: quantities in, out and left of each good in each
    ''' warehouse (zn_A_Mojodi), with their rial value (zn_A_Mojodi_Rialy), with their amount at the
    ''' invoices' prices (zn_A_Mojodi_Mablagh) or with both (zn_A_Mojodi_8). Goods without movement
    ''' are listed too unless CHB_Perid is ticked.
    ''' </summary>
    Friend Shared Function Mojodi_SQL(ByVal Noe_Report As Zen_Noe_Prv, ByVal Where_F As String, ByVal Where_A As String, ByVal Where_K As String, ByVal Having As String, ByVal IS_Perid As Boolean) As String
        ' Header criteria reach the lines through their invoice codes: Where_A becomes a subquery
        ' on A_Faktor inside Where_F. Where_F is passed ByVal, so the caller's string is
        ' unchanged.
        If Where_A <> "" Then Where_F &= " AND Code_F In (Select Code_F From A_Faktor Where 1 = 1" & Where_A & ")"
        ' Num_M repeats the same in-minus-out expression that the Having conditions test.
        Dim S_Num As String = "isnull(Sum(F.Num_V),0) AS Num_V, isnull(Sum(F.Num_S),0) AS Num_S, isnull(Sum(F.Num_V),0) - isnull(Sum(F.Num_S),0) AS Num_M"
        Dim S_Mablagh As String = ", isnull(Sum(F.Num_V * F.Price_V),0) AS Mablagh_V, isnull(Sum(F.Num_S * F.Price_S),0) AS Mablagh_S"
        Dim S_Rialy As String = ", isnull(Sum(F.Num_V * F.Price_VR),0) AS Price_VR, isnull(Sum(F.Num_S * F.Price_SR),0) AS Price_SR, isnull(Sum(F.Num_V * F.Price_VR),0) - isnull(Sum(F.Num_S * F.Price_SR),0) AS Price_M"
        ' zn_A_Mojodi, or any kind not listed, keeps only the quantities.
        Select Case Noe_Report
            Case Zen_Noe_Prv.zn_A_Mojodi_Rialy : S_Num &= S_Rialy
            Case Zen_Noe_Prv.zn_A_Mojodi_Mablagh : S_Num &= S_Mablagh
            Case Zen_Noe_Prv.zn_A_Mojodi_8 : S_Num &= S_Mablagh & S_Rialy
        End Select
        ' Where_F sits inside the derived table, so it narrows the lines without dropping goods
        ' from a Left join. Goods without matching lines still appear, with a null warehouse and
        ' sums of 0 from isnull. An Inner join drops them. Where_K filters the goods after the
        ' join.
        Return "Select K.Code_K, K.Name_K, V.Name_VH, F.Code_AN, AN.Name_AN, " & S_Num &
               " From A_T_Kala K " & IIf(IS_Perid, "Inner", "Left") & " Join (Select * From A_Mojody_List Where 1 = 1" & Where_F & ") F On F.Code_K = K.Code_K" &
               " Left Join A_T_Anbar AN On F.Code_AN = AN.Code_AN Left Join A_Vahed V On K.Code_VH = V.Code_VH" &
               " Where K.Code_K > 0" & Where_K &
               " Group By K.Code_K, K.Name_K, V.Name_VH, F.Code_AN, AN.Name_AN Having 1 = 1" & Having
    End Function

    ''' <summary>
    ''' Builds the report of the CMB_Report kind from the ticked criteria as a view and shows it
    ''' (Frm_Prv), or, from CmdSaveRepor, saves it as MdiMainForm replays saved stock reports: the
    ''' view's query, the heading text as the parameter, and the kind plus 100.
    ''' </summary>
    Public Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim Noe_Report As Zen_Noe_Prv
        ' Only indexes 0, 1, 3 and 4 set a stock kind. Index 2, -1 or any other index falls to
        ' Case Else and prints invoices instead.
        Select Case CMB_Report.SelectedIndex
            Case 0 : Noe_Report = Zen_Noe_Prv.zn_A_Mojodi
            Case 1 : Noe_Report = Zen_Noe_Prv.zn_A_Mojodi_Rialy
            Case 3 : Noe_Report = Zen_Noe_Prv.zn_A_Mojodi_Mablagh
            Case 4 : Noe_Report = Zen_Noe_Prv.zn_A_Mojodi_8
            Case Else
                cmd_Report_Faktor_Click(sender, e)
                Exit Sub
        End Select
        Dim Where_F As String = "", Where_A As String = "", Where_K As String = "", Having As String = "", Filter As String = ""
        ' Report_Where fills the five strings through ByRef.
        Report_Where(Where_F, Where_A, Where_K, Having, Filter)
        Dim t_SQL As String = Mojodi_SQL(Noe_Report, Where_F, Where_A, Where_K, Having, CHB_Perid.Checked)

        ' CmdSaveRepor_Click passes its own button as sender, so the sender's name tells saving
        ' apart from showing.
        If sender.name = CmdSaveRepor.Name Then
            ' Apostrophes in the heading and the query are written as char(39) before saving. The
            ' kind is stored as Noe_Report plus 100, so a kind with value n is stored as n + 100.
            MDL_Form_Load(Me, New Frm_Report_Save(CMB_Report.Text, Replace(Filter, "'", "char(39)"), Replace(t_SQL, "'", "char(39)"), "", 100 + Noe_Report, 0L), Nothing, Nothing, False, True)
            Exit Sub
        End If

        ' The wait notice is removed at the end whether or not the view is created.
        ESH_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        Dim tmp_Name As String = Mdl_TMP_Name("A_Rpt_", False)
        ' The query is kept as a view under a temporary name with the A_Rpt_ prefix. Frm_Prv is
        ' given that name, and Del_Filde is run on it after MDL_Form_Load returns.
        If E_Data.Sql_Command(Me, " Create View " & tmp_Name & " AS " & t_SQL, True, "", Nothing) Then
            ' The heading is MDL_A_BGN's text above the Filter lines, and rows are ordered by
            ' good, then warehouse.
            MDL_Form_Load(Me, New Frm_Prv(CMB_Report.Text, Noe_Report, tmp_Name, MDL_A_BGN(Me) & vbCrLf & Filter, 0, 0, " Order By Code_K, Code_AN"), Nothing, Nothing, False, True)
            E_Data.Sql_Command(Me, " Del_Filde " & tmp_Name, True, "", Nothing)
        End If
        ESH_Public.Mdl_Wait_Remove(Me)
    End Sub

    Public Sub CmdSaveRepor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSaveRepor.Click
        ' Saving goes ahead only when the user may save reports.
        If Not ESH_User.Mdl_User_Report_Save() Then Exit Sub
        CmdReport_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Prints the invoices that meet the criteria (CMB_Faktor's kind when ticked) through
    ''' MDL_A_Print_Faktor, which takes them from a view of their codes in Code_FF.
    ''' </summary>
    Public Sub cmd_Report_Faktor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Report_Faktor.Click
        Dim Where_F As String = "", Where_A As String = "", Where_K As String = "", Having As String = "", Filter As String = ""
        ' Having is filled but unused here, because this query does no grouping.
        Report_Where(Where_F, Where_A, Where_K, Having, Filter)
        Dim Noe_F As Mdls_Anbar.Zen_Noe_Faktor = Mdls_Anbar.Zen_Noe_Faktor.F_Forosh
        ' Without a ticked kind, printing uses F_Forosh. The list's integer is converted to
        ' Zen_Noe_Faktor.
        If CHB_Faktor.Checked And CMB_Faktor.SelectedIndex >= 0 Then Noe_F = Noe_Faktor_List(CMB_Faktor.SelectedIndex)
        ' Document and goods criteria pick the invoices that have such lines.
        Dim t_SQL As String = "Select Code_F AS Code_FF From A_Faktor Where Code_F In (Select Code_F From A_Mojody_List Where Kind = 'F'" & Where_F &
                              " AND Code_K In (Select K.Code_K From A_T_Kala K Where 1 = 1" & Where_K & "))" & Where_A
        Dim tmp_Name As String = Mdl_TMP_Name("A_Rpt_", False)
        ' If the view cannot be created, nothing is printed and Del_Filde is not run.
        If Not E_Data.Sql_Command(Me, " Create View " & tmp_Name & " AS " & t_SQL, True, "", Nothing) Then Exit Sub
        ' Appending "" turns a null count into an empty string, which Val reads as 0, the same as
        ' no invoice found.
        If Val(E_Data.Find_Data(Me, "Select Count(*) From " & tmp_Name) & "") > 0 Then
            ' The print's title is the picked kind when CHB_Faktor is ticked, otherwise the
            ' button's text.
            MDL_A_Print_Faktor(Me, Noe_F, 0, IIf(CHB_Faktor.Checked, CMB_Faktor.Text, cmd_Report_Faktor.Text), 0, tmp_Name)
        Else
            E_Error.MDL_MsgBox("فاکتوری با این مشخصات یافت نشد")
        End If
        ' Del_Filde is run on the view whether or not invoices were found.
        E_Data.Sql_Command(Me, " Del_Filde " & tmp_Name, True, "", Nothing)
    End Sub

End Class
