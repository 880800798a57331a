''' <summary>
''' Treasury reports: issued cheques, received cheques (their own filter form), cash receipts and
''' payments, bank deposits and internet transfers, each shown in the print preview with its totals.
''' Each kind answers to its own shortcut permission.
''' </summary>
Public Class Frm_K_G_Report
    Public TableCode As Long
    Public TableName As String
    ' Per kind: permission name, table, preview kind, sort.
    Private ReadOnly Kinds(,) As String = {
        {"Frm_K_G_Report_C", "K_Check_S", CInt(Zen_Noe_Prv.zn_K_Check), " Order By Code_Check"},
        {"Frm_K_G_Report_CV", "K_V_Check", CInt(Zen_Noe_Prv.zn_K_V_Check), " Order By Code_VC"},
        {"Frm_K_G_Report_N", "K_Naghd", CInt(Zen_Noe_Prv.zn_K_Naghd), " Order By Date_KN,Code_KN"},
        {"Frm_K_G_Report_VR", "K_Variz", CInt(Zen_Noe_Prv.zn_K_Variz), " Order By Date_VR,Code_VR"},
        {"Frm_K_G_Report_VR", "K_Internet", CInt(Zen_Noe_Prv.zn_K_Internet), " Order By Date_KI,Code_KI"}}

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        CMB_Report.Items.AddRange({"گزارشات چكهاي صادره", "گزارشات چكهاي دريافتي", "گزارشات دريافت و پرداخت نقد", "گزارشات واريز به بانك", "گزارشات حواله هاي اينترنتي"})
        CMB_Report.SelectedIndex = 0
    End Sub

    Public Sub CmdReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        Dim i As Integer = CMB_Report.SelectedIndex
        If i < 0 Then Exit Sub
        If ESH_User.Mdl_User_FormS(Kinds(i, 0), True) = False Then Exit Sub
        If i = 1 Then
            ' Received cheques have the program's own filter form.
            MDL_Form_Load(Me, New Frm_K_G_Report_CV, Nothing, Nothing, False, True)
        Else
            Mdl_K_G_Reprot(Me, Kinds(i, 1), CInt(Kinds(i, 2)), CMB_Report.Text, 0, 0, Kinds(i, 3))
        End If
    End Sub
End Class
