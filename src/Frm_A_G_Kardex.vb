''' <summary>
''' Builds a stock-card report for one goods item in one warehouse from filters that checkboxes
''' switch on and off. CheckBox_CheckedChanged enables each filter's input controls. CmdReport_Click
''' turns the enabled filters into SQL fragments and creates a temporary view over A_Mojody_List
''' joined to A_T_Kala and A_T_Anbar. It then either opens Frm_Report_Save or runs Mdl_A_G_Kardex on
''' the view, and finally passes the view name to Del_Filde. CmdSaveRepor_Click checks permission
''' and then calls CmdReport_Click with its own sender, which is what selects the save path.
''' </summary>
Public Class Frm_A_G_Kardex
  Public TableCode As Long
  Public TableName As String

  Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Mdl_FrmClosing(Me, Nothing)
  End Sub

  Public Sub New()
    InitializeComponent()
    ' Shobe_Load runs after InitializeComponent, because it needs the branch selector control to
    ' exist.
    Shobe_Load(Z_SH_Shobe)
  End Sub

  Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    RALVELIN_User.Mdl_Lelvel_Local(CMB_User, False)
    ' Index 0 is the default choice, so each of these combos needs at least one item.
    CMB_Noe.SelectedIndex = 0
    CMB_User.SelectedIndex = 0
    CMB_Report.SelectedIndex = 0
    CMB_Faktor.SelectedIndex = 0
    Z_Date1.Text = Dore_S_Date
    Z_Date2.Text = Dore_E_Date
    ' The branch selector stays disabled until CHB_Shobe is checked through
    ' CheckBox_CheckedChanged.
    Z_SH_Shobe.Enabled = False
  End Sub

  Private Sub Frm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
    ' Shown fires after Load, so the branch selector's visibility is settled by the time it is
    ' read here.
    CHB_Shobe.Enabled = Z_SH_Shobe.Visible
  End Sub

  Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                      Handles CHB_Code.CheckedChanged, CHB_Date.CheckedChanged, CHB_NoeSanad.CheckedChanged, _
                                              CHB_User.CheckedChanged, CHB_Faktor.CheckedChanged, CHB_Mojody.CheckedChanged, CHB_Shobe.CheckedChanged
    ' Dispatches on the sender's Name through late binding; each checkbox toggles only its own
    ' group of controls.
    Select Case sender.name
      Case CHB_Faktor.Name : CMB_Faktor.Enabled = sender.Checked

      Case CHB_Code.Name
        TxTCode1.Enabled = sender.Checked
        TxTCode2.Enabled = sender.Checked
        lblAz1.Enabled = sender.Checked
        lblTa1.Enabled = sender.Checked

      Case CHB_Mojody.Name
        txtMojody1.Enabled = sender.Checked
        txtMojody2.Enabled = sender.Checked
        lblAz3.Enabled = sender.Checked
        lblTa3.Enabled = sender.Checked

      Case CHB_Date.Name
        Z_Date1.Enabled = sender.Checked
        Z_Date2.Enabled = sender.Checked
        lblAz2.Enabled = sender.Checked
        lblTa2.Enabled = sender.Checked

      Case CHB_NoeSanad.Name : CMB_Noe.Enabled = sender.Checked
      Case CHB_User.Name : CMB_User.Enabled = sender.Checked
      Case CHB_Shobe.Name : Z_SH_Shobe.Enabled = sender.Checked

    End Select
  End Sub

  Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReport.Click
    ' Both the goods item and the warehouse are required, and the method exits before the wait
    ' indicator is shown.
    If Z_S_Kala1.Text = "" Then E_Error.EmptyError(Z_S_Kala1, Z_S_Kala1.z_Caption, "") : Exit Sub
    If Z_S_Anbar1.Text = "" Then E_Error.EmptyError(Z_S_Anbar1, Z_S_Anbar1.z_Caption, "") : Exit Sub

    ' txt_Where goes straight into the outer query, txt_Where_Hav into the invoice subquery, and
    ' tx_Where_Moj into the stock Having clause.
    Dim txt_Where As String = "" : Dim txt_Where_Hav As String = "" : Dim tx_Where_Moj As String = ""
    Dim txt_Shobe As String = ""

    RALVELIN_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")

    ' Val turns the IDs into numbers; for example, "12" becomes 12 and non-numeric text becomes 0.
    txt_Where &= " AND A_T_Kala." & Z_S_Kala1.z_ID_Name & " = " & Val(Z_S_Kala1.z_ID)
    txt_Where &= " AND F." & Z_S_Anbar1.z_ID_Name & " = " & Val(Z_S_Anbar1.z_ID)

    If CHB_Code.Checked Then txt_Where &= " AND Code_F Between " & Val(TxTCode1.Text) & " AND " & Val(TxTCode2.Text) & " "

    If CHB_Date.Checked Then txt_Where &= " AND Date_F Between '" & Replace(Z_Date1.Text, "'", "''") & "' AND '" & Replace(Z_Date2.Text, "'", "''") & "' "

    ' BGN is the combo index plus one, so the first item maps to 1, while the user level uses the
    ' raw index.
    If CHB_NoeSanad.Checked Then txt_Where_Hav &= " AND A_Faktor.BGN = " & CMB_Noe.SelectedIndex + 1
    If CHB_User.Checked Then txt_Where_Hav &= " AND A_Faktor.Level_U = " & CMB_User.SelectedIndex
    txt_Shobe = SMA_Shobe_Filter("A_Faktor", False)
    ' A checked branch replaces the default branch filter instead of adding to it.
    If CHB_Shobe.Checked Then txt_Shobe = " AND A_Faktor.Code_Shobe = " & Val(Z_SH_Shobe.z_ID)

    If CHB_Faktor.Checked Then
      Select Case CMB_Faktor.SelectedIndex
        ' Each list position maps to a fixed Noe_F code; for example, index 4 gives Noe_F = 30.
        Case 0 : txt_Where &= " AND Noe_F = " & 11
        Case 1 : txt_Where &= " AND Noe_F = " & 21
        Case 2 : txt_Where &= " AND Noe_F = " & 12
        Case 3 : txt_Where &= " AND Noe_F = " & 22
        Case 4 : txt_Where &= " AND Noe_F = " & 30
        Case 5 : txt_Where &= " AND Noe_F = " & 31
        Case 6 : txt_Where &= " AND Noe_F = " & 40
        Case 7 : txt_Where &= " AND Noe_F = " & 52
        Case 8 : txt_Where &= " AND Noe_F = " & 51
      End Select
    End If
    ' Stock is the sum of Num_V minus the sum of Num_S; for example, 10 in and 3 out gives 7,
    ' which is kept for a range of 5 to 8.
    If CHB_Mojody.Checked Then tx_Where_Moj &= " AND Sum(Num_V)-Sum(Num_S) Between " & Val(txtMojody1.Text) & " AND " & Val(txtMojody2.Text) & " "
    ' The invoice criteria take the documents as the stock report does, and the stock range the
    ' goods' stock in the warehouse.
    If txt_Where_Hav & txt_Shobe <> "" Then txt_Where &= " AND Code_F In (Select Code_F From A_Faktor Where 1 = 1" & txt_Where_Hav & txt_Shobe & ")"
    If tx_Where_Moj <> "" Then txt_Where &= " AND A_T_Kala.Code_K In (Select Code_K From A_Mojody_List Where Code_AN = " & Val(Z_S_Anbar1.z_ID) & " Group By Code_K Having 1 = 1" & tx_Where_Moj & ")"

    Dim t_SQL As String = ""
    t_SQL &= " Select Top 100 Percent ID_FF,Date_F,F.Code_AN,Code_F,A_T_Kala.Code_K,Num_F,Noe_FF,Noe_F,Kind,Noe,Sharh_F,Num_V,Num_S,Code_FF,XBGN,Price_V,Price_S,Name_K,Name_AN,BGM,Price_VR,Price_SR" & _
    " FROM A_Mojody_List As F Right Join A_T_Kala On F.Code_K = A_T_Kala.Code_K Left Join A_T_Anbar On F.Code_AN = A_T_Anbar.Code_AN" & _
    " Where A_T_Kala.Code_K > 0 " & txt_Where

    Dim tmp_Name As String = Mdl_TMP_Name("A_Rpt_", False)
    If E_Data.Sql_Command(Me, " Create View " & tmp_Name & " AS " & t_SQL, True, "", Nothing) Then

      If sender.name = CmdSaveRepor.Name Then
        ' Single quotes in the SQL become the text char(39), and the saved report type is 103 plus
        ' the index, against 3 plus the index when the report runs directly.
        MDL_Form_Load(Me, New Frm_Report_Save("گزارش کاردکس کالا", Z_S_Kala1.z_ID & " @#@ " & Z_S_Anbar1.z_ID, Replace(t_SQL, "'", "char(39)"), "", 103 + CMB_Report.SelectedIndex, 0L), Nothing, Nothing, False, True)

      Else
        Mdl_A_G_Kardex(Me, 3 + CMB_Report.SelectedIndex, Val(Z_S_Kala1.z_ID), Val(Z_S_Anbar1.z_ID), "", tmp_Name, 0L, 0L)
      End If
      ' Runs on both paths, once the view has been created.
      E_Data.Sql_Command(Me, " Del_Filde " & tmp_Name, True, "", Nothing)
    End If
    RALVELIN_Public.Mdl_Wait_Remove(Me)
  End Sub

  Public Sub CmdSaveRepor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSaveRepor.Click
    ' The save path needs this permission check; without it, the method returns before any report
    ' work starts.
    If Not RALVELIN_User.Mdl_User_Report_Save() Then Exit Sub
    CmdReport_Click(sender, e)
  End Sub

End Class
