Imports ESH.Public
Imports Sarresid.Mdls_Sanad

''' <summary>
''' Shows one accounting report that the caller has already built as a view: a trial balance or
''' profit and loss in Tmp_HS_Trz_Pr_, a journal in Tmp_HS_Rozname_, a ledger in Name_View_Daftar.
''' A ledger row gets its running balance here; every report ends with a sum row.
''' </summary>
Public Class Frm_HS_Prv
    Public TableCode As Long
    Public TableName As String
    Public zTop As Long, zLeft As Long
    Public SQL_Report As String
    Public Main_Noe As Zen_Noe_HSG
    Public Print_Filter_String As String
    Public Code_Sath As Integer = -1
    Public Name_View_Daftar As String
    Public zzName_Hesab_C As String
    Public zzCode_H As String
    Private IS_Gardesh, IS_Mandeh, IS_Inner, IS_PR, IS_HZ As Boolean
    Private SQL_Formula_Code_H As String
    Private DT As DataTable

    Public Sub New(ByVal IS_Gardesh As Boolean, ByVal IS_Mandeh As Boolean, ByVal IS_Inner As Boolean, ByVal IS_PR As Boolean, ByVal IS_HZ As Boolean, ByVal SQL_Formula_Code_H As String)
        InitializeComponent()
        Me.IS_Gardesh = IS_Gardesh
        Me.IS_Mandeh = IS_Mandeh
        Me.IS_Inner = IS_Inner
        Me.IS_PR = IS_PR
        Me.IS_HZ = IS_HZ
        Me.SQL_Formula_Code_H = SQL_Formula_Code_H
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If zTop <> 0 Then Me.Top = CInt(zTop)
        If zLeft <> 0 Then Me.Left = CInt(zLeft)
        lblFilter.Text = Replace(Print_Filter_String & "", vbCrLf, " ")
        If IS_Gardesh Then lblFilter.Text &= " فقط حسابهاي داراي گردش"
        If IS_Mandeh Then lblFilter.Text &= " فقط حسابهاي داراي مانده"
        If zzName_Hesab_C <> Nothing Then lblFilter.Text = zzCode_H & " " & zzName_Hesab_C
        cmdTatbigh.Visible = Is_Daftar()
        SMA()
    End Sub

    Private Function Is_Daftar() As Boolean
        Return Main_Noe = Zen_Noe_HSG.zn_HSG_Daftar_H Or Main_Noe = Zen_Noe_HSG.zn_HSG_Daftar_HS Or Main_Noe = Zen_Noe_HSG.zn_HSG_Daftar_SF
    End Function

    ''' <summary>
    ''' The view each report kind reads. The level and account filters of a trial balance apply to
    ''' account rows only (alias H, as in the caller's filter text).
    ''' </summary>
    Private Function Source_SQL() As String
        If Is_Daftar() Then Return "Select * From " & Name_View_Daftar & " Order By Radif"
        If Main_Noe >= Zen_Noe_HSG.zn_HSG_Rozname And Main_Noe <= Zen_Noe_HSG.zn_HSG_Rozname_TAX Then Return "Select * From Tmp_HS_Rozname_" & ID_SYS_TMP & " Order By radif"
        Dim xWhere As String = SQL_Report
        If Main_Noe < Zen_Noe_HSG.zn_HSG_TarazSF_2 Or Main_Noe = Zen_Noe_HSG.zn_HSG_Sod Then xWhere &= SQL_Formula_Code_H
        Return "Select * From Tmp_HS_Trz_Pr_" & ID_SYS_TMP & " AS H Where 1=1 " & xWhere & " Order By radif"
    End Function

    Public Sub SMA()
        DT = New DataTable
        If Not E_Data.Open_Data(Me, DT, Source_SQL()) Then Exit Sub
        For Each C As DataColumn In DT.Columns
            C.ReadOnly = False
        Next
        If Is_Daftar() Then Daftar_Mande(DT)
        Dim R As DataRow = Sum_Row(DT, Code_Sath = -1 And Main_Noe < Zen_Noe_HSG.zn_HSG_Daftar_H)
        If Main_Noe = Zen_Noe_HSG.zn_HSG_Sod AndAlso R IsNot Nothing Then
            Dim Sod As Double = Nz(R("Bes")) - Nz(R("Bed"))
            lblSod.Text = IIf(Sod >= 0, "سود خالص: ", "زيان خالص: ") & Format(Math.Abs(Sod), "#,0")
        End If
        DGW.DataSource = DT
        For Each C As DataGridViewColumn In DGW.Columns
            Select Case LCase(C.Name)
                Case "radif" : C.HeaderText = "رديف"
                Case "code_h" : C.HeaderText = "كد حساب"
                Case "name_h" : C.HeaderText = "عنوان حساب"
                Case "code_sf" : C.HeaderText = "كد سرفصل"
                Case "name_sf" : C.HeaderText = "عنوان سرفصل"
                Case "code_s" : C.HeaderText = "سند"
                Case "date_s" : C.HeaderText = "تاريخ"
                Case "sharh" : C.HeaderText = "شرح"
                Case "bed", "bedk" : C.HeaderText = "بدهكار"
                Case "bes", "besk" : C.HeaderText = "بستانكار"
                Case "mande" : C.HeaderText = "مانده"
                Case "tashkhis" : C.HeaderText = "تشخيص"
                Case "code_sath", "code_gh", "id_ss", "id_mach", "bgm", "source" : C.Visible = False
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Running balance of a ledger in Radif order. The first row ("مانده از قبل") carries the
    ''' balance before the range as its Bed or Bes, so the running sum starts from it. Mande is
    ''' the absolute balance and Tashkhis its side: بد for debit, بس for credit.
    ''' </summary>
    Public Shared Sub Daftar_Mande(ByVal DT As DataTable)
        Dim Mnd As Double = 0
        For Each R As DataRow In DT.Rows
            Mnd += Nz(R("Bed")) - Nz(R("Bes"))
            R("Mande") = Math.Abs(Mnd)
            R("Tashkhis") = Tashkhis(Mnd)
        Next
    End Sub

    Public Shared Function Nz(ByVal X As Object) As Double
        If X Is Nothing OrElse IsDBNull(X) Then Return 0
        Return Val(X)
    End Function

    Public Shared Function Tashkhis(ByVal Mnd As Double) As String
        If Mnd > 0 Then Return "بد"
        If Mnd < 0 Then Return "بس"
        Return "-"
    End Function

    ''' <summary>
    ''' Adds a "جمع" row with the sum of every Bed… and Bes… column. A trial balance lists each
    ''' line under all its parent accounts, so with Only_Roots only rows whose Code_H has no
    ''' listed parent (a listed shorter prefix) are summed; with one level listed every row is.
    ''' </summary>
    Public Shared Function Sum_Row(ByVal DT As DataTable, ByVal Only_Roots As Boolean) As DataRow
        If DT.Rows.Count = 0 Then Return Nothing
        Dim Has_H As Boolean = DT.Columns.Contains("Code_H")
        Dim Codes As New HashSet(Of String)
        If Has_H Then
            For Each R As DataRow In DT.Rows
                Codes.Add(R("Code_H").ToString.Trim)
            Next
        End If
        Dim S As DataRow = DT.NewRow
        For Each C As DataColumn In DT.Columns
            Dim N As String = LCase(C.ColumnName)
            If Not (N.StartsWith("bed") Or N.StartsWith("bes")) Then Continue For
            Dim Tot As Double = 0
            For Each R As DataRow In DT.Rows
                If Only_Roots And Has_H Then
                    Dim H As String = R("Code_H").ToString.Trim
                    Dim Is_Child As Boolean = False
                    For L As Integer = 1 To H.Length - 1
                        If Codes.Contains(H.Substring(0, L)) Then Is_Child = True : Exit For
                    Next
                    If Is_Child Then Continue For
                End If
                Tot += Nz(R(C))
            Next
            S(C) = Tot
        Next
        For Each xName As String In New String() {"Name_H", "Name_SF", "Sharh", "Name"}
            If DT.Columns.Contains(xName) Then S(xName) = "جمع" : Exit For
        Next
        If DT.Columns.Contains("Mande") Then
            Dim Mnd As Double = Nz(S("Bed")) - Nz(S("Bes"))
            S("Mande") = Math.Abs(Mnd)
            If DT.Columns.Contains("Tashkhis") Then S("Tashkhis") = Tashkhis(Mnd)
        End If
        DT.Rows.Add(S)
        Return S
    End Function

    ''' <summary>
    ''' A ledger row opens its voucher. A trial-balance row opens the ledger of that account or
    ''' detail account over the lines the report was built from (the "XT" form of MDL_HS_G_Daftar).
    ''' </summary>
    Private Sub DGW_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGW.CellDoubleClick
        If e.RowIndex < 0 Or e.RowIndex >= DT.Rows.Count - 1 Then Exit Sub
        Dim R As DataRow = DT.Rows(e.RowIndex)
        If DT.Columns.Contains("Code_S") And DT.Columns.Contains("ID_SS") Then
            If Val(ESH_Public.Null_Load(R("Code_S"))) > 0 Then
                If Mdl_Edit_Sanad(Me, Val(R("Code_S")), Val(ESH_Public.Null_Load(R("ID_SS")))) Then SMA()
            End If
            Exit Sub
        End If
        If Main_Noe >= Zen_Noe_HSG.zn_HSG_Rozname Then Exit Sub
        Dim H As String = If(DT.Columns.Contains("Code_H"), R("Code_H").ToString.Trim, "")
        Dim SF As Long = If(DT.Columns.Contains("Code_SF"), Nz(R("Code_SF")), 0)
        Dim W As String = "XT"
        Dim Noe As Zen_Noe_HSG = Zen_Noe_HSG.zn_HSG_Daftar_H
        Dim Caption As String = "دفتر حساب " & H
        If H <> "" Then W &= " AND Left(Code_H," & H.Length & ") = '" & Replace(H, "'", "''") & "'"
        If SF > 0 Then
            W &= " AND Code_SF = " & SF
            Noe = IIf(H = "", Zen_Noe_HSG.zn_HSG_Daftar_SF, Zen_Noe_HSG.zn_HSG_Daftar_HS)
            Caption &= " سرفصل " & SF
        End If
        If W = "XT" Then Exit Sub
        MDL_HS_G_Daftar(Me, W, Noe, Caption, H, SF, Me.Top + 30, Me.Left)
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If DT Is Nothing Then Exit Sub
        Dim DS As New DataSet
        DS.Tables.Add(DT.Copy)
        DS.Tables(0).TableName = Me.Text
        Mdl_Reprot_Load(Me, DS, "HS_G_" & Main_Noe.ToString, Me.Text)
    End Sub

    Private Sub cmdTatbigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTatbigh.Click
        Dim SF As Long = 0
        If DT IsNot Nothing AndAlso DT.Rows.Count > 1 Then SF = Val(ESH_Public.Null_Load(DT.Rows(1)("Code_SF")))
        Mdl_HS_G_Tatbigh(Me, zzCode_H, SF, Name_View_Daftar)
        SMA()
    End Sub
End Class
