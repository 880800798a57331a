Imports ESH.Data

''' <summary>
''' The services invoice (Mt_KH_Khadamat, opened from the list of KH_Khadamat): its header, its lines
''' kept in a scratch table that Frm_KH_Khadamat_Dtl fills, saved in one transaction with the voucher
''' that Mdl_KH_Sanad posts.
''' </summary>
Public Class Frm_KH_Khadamat
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Name of this form's scratch table of lines, made at load; edits touch only it until S_Data
    ''' copies it into KH_Khadamat_DTL.
    ''' </summary>
    Private Name_TMP_Data As String
    ''' <summary>
    ''' Tax rate from A_Setting; 0 leaves the tax box off and disabled.
    ''' </summary>
    Private Darsad_Mal As Double
    ''' <summary>
    ''' Duty rate, read from A_Setting together with the tax rate.
    ''' </summary>
    Private Darsad_Avarez As Double

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub New()
        InitializeComponent()
        Shobe_Load(Z_SH_Shobe)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ESH_User.Mdl_Lelvel_Local(cmbUser, False)
        ' Index 0 is the user's own level: S_Data stores Level_User plus this index.
        cmbUser.SelectedIndex = 0
        Z_Date1.Text = MeDate
        ' The first column is returned and the second, Darsad_Avarez, is filled through the extra
        ' argument.
        Darsad_Mal = E_Data.Find_Dual_Data(Me, "Select Darsad_Mal , Darsad_Avarez From A_Setting", Darsad_Avarez)
        ' As on the invoices: a tax rate makes a new invoice taxed; the discount needs its account.
        CHB_Mal.Enabled = Darsad_Mal > 0
        CHB_Mal.Checked = Darsad_Mal > 0
        ' Without a discount account in A_Setting, the discount amount cannot be entered.
        If E_Data.Find_Data(Me, "Select Code_H_FT From A_Setting") = Nothing Then Price_Takhfif.Enabled = False
        Name_TMP_Data = Mdl_TMP_Name(Me.Name, True)
        ' ID_KH is an identity, so the order lines are entered in is their order in the grid, in
        ' the saved lines and in the numbering; if the table cannot be made, loading stops here.
        If Not E_Data.Sql_Command(Me, "CREATE TABLE " & Name_TMP_Data & " (ID_KH bigInt IDENTITY(1,1) NOT NULL,Code_KHS smallint NOT NULL,Sharh varchar(100) COLLATE Arabic_CI_AS NOT NULL,Num_KH Money NOT NULL,Price bigint NOT NULL,Takhfif Money NOT NULL)") Then Exit Sub
        If TableCode > 0 Then
            L_Data()
        Else
            ' A new invoice is offered the next number of KH_Khadamat.
            txtCode.Text = E_Data.Max_Data(Me, "KH_Khadamat", "Code_KH", 1)
        End If
        SMA()
    End Sub

    ''' <summary>A saved invoice: its header into the fields and its lines into the scratch table.</summary>
    Public Sub L_Data()
        ' Any runtime error below jumps to L0, which shows it with this form's title.
        On Error GoTo L0
        Dim DT As New DataSet
        If E_Data.Open_Data(Me, DT, "Select * from KH_Khadamat Where Code_KH =" & TableCode, Nothing, "DB") = False Then Exit Sub
        If DT.Tables("DB").Rows.Count = 0 Then Exit Sub
        Dim R As DataRow = DT.Tables("DB").Rows(0)
        ' Finalized, valued or level-locked invoices stay viewable, without saving.
        If MDL_KH_IS_Ghati(Me, TableCode) Then CmdSave.Visible = False
        txtCode.Text = R("Code_KH").ToString
        Z_Date1.Text = R("Date_KH").ToString
        txtSN.Text = R("SN_KH").ToString
        Z_S_Hesab.z_ID = R("Code_H").ToString
        Z_S_Sarfasl.z_ID = ESH_Public.Null_Load(R("Code_SF"))
        Z_S_Project.z_ID = ESH_Public.Null_Load(R("Code_Pr"))
        Z_S_Hazine.z_ID = ESH_Public.Null_Load(R("Code_Hz"))
        txtSharh.Text = R("Sharh_KH").ToString
        TxtName.Text = R("Name_KH").ToString
        txtTavasot.Text = R("Tavasot").ToString
        txtTel.Text = R("Tel").ToString
        Price_Takhfif.z_Price = Val(R("Takhfif_KH").ToString)
        ' The stored bit arrives as text such as "True" and is converted to Boolean on assignment.
        CHB_Mal.Checked = R("IS_Mal").ToString
        ' Level_U is stored as the user's level plus the combo index, so with Level_User 2 and
        ' Level_U 4 index 2 is selected; a level below the user's leaves the combo as it was.
        If R("Level_U") >= ESH_User.z_User.Level_User Then cmbUser.SelectedIndex = R("Level_U") - ESH_User.z_User.Level_User
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(R("Code_Shobe"))
        Dim P As New Databank.ESH_ParametrCollection
        P.Add("@Code_KH", SqlDbType.Int, TableCode)
        ' Copied in ID_KH order, so the scratch identities keep the saved order of the lines.
        E_Data.ExecuteNonquery(Me, "INSERT INTO " & Name_TMP_Data & " (Code_KHS,Sharh,Num_KH,Price,Takhfif) Select Code_KHS,Sharh,Num_KH,Price,Takhfif From KH_Khadamat_DTL Where Code_KH = @Code_KH Order By ID_KH", CommandType.Text, P.Params)
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub

    ''' <summary>Reloads the lines from the scratch table and the totals; Frm_KH_Khadamat_Dtl calls it after each line.</summary>
    Public Sub SMA()
        ' Jame is quantity times the price less the per-unit discount: 3 × (1000 − 100) gives
        ' 2700; a line whose Code_KHS has no row in KH_T_DTL is not listed, because of the inner
        ' join.
        If Not E_Data.SMA(Me, DGW, "Select ROW_NUMBER() OVER(ORDER BY ID_KH) as 'radif',KD.Code_KHS,Name_KHS,KD.Sharh,KD.Num_KH,KD.Price,Convert(bigint,KD.Takhfif)" &
                          ",Convert(bigint,KD.Num_KH * (KD.Price-KD.Takhfif)) as Jame,KD.ID_KH From " & Name_TMP_Data & " KD Inner Join KH_T_DTL On KD.Code_KHS = KH_T_DTL.Code_KHS Order By ID_KH") Then Exit Sub
        Dim Caption() As String = {"رديف", "كد خدمات", "نام خدمات", "شرح خدمات", "تعداد", "مبلغ", "تخفيف", "جمع كل", "ID_KH"}
        ' Widths are percentages of the grid width; 0 leaves the hidden ID column as it is.
        Dim Wd() As Integer = {5, 8, 20, 25, 8, 12, 8, 13, 0}
        For I As Integer = 0 To DGW.Columns.Count - 1
            DGW.Columns(I).HeaderText = Caption(I)
            If Wd(I) > 0 Then DGW.Columns(I).Width = DGW.Width * Wd(I) / 100
            ' Columns from price onward (index 5 and up) get thousands separators.
            If I >= 5 Then DGW.Columns(I).DefaultCellStyle.Format = "###,###,###,##0"
        Next
        ' Hidden, but edit and delete still read the scratch row's ID_KH from cell 8.
        DGW.Columns(8).Visible = False
        Dim Total As Double = 0
        For Each Row As DataGridViewRow In DGW.Rows
            ' The invoice's service total is the sum of the Jame column (index 7).
            Total += Val(Row.Cells(7).Value & "")
        Next
        Price_Kala.z_Price = Total
        ' Called directly so tax and the balance follow each change of the lines.
        Price_Z_Change(Price_Kala, Nothing)
    End Sub

    ''' <summary>Tax and duty are their rates of the services less the discount, as on the invoices.</summary>
    Private Sub Price_Z_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles Price_Takhfif.Z_Change, CHB_Mal.CheckedChanged
        Dim Price_Net As Double = Price_Kala.z_Price - Price_Takhfif.z_Price
        ' Both rates apply to the net amount; unticked, tax and duty are 0.
        Price_Mal.z_Price = IIf(CHB_Mal.Checked, Frm_A_Faktor.Price_Darsad(Price_Net, Darsad_Mal) + Frm_A_Faktor.Price_Darsad(Price_Net, Darsad_Avarez), 0)
        ' With services 2700, discount 200 and tax unticked, the net and the balance are both
        ' 2500.
        Price_Mandeh.z_Price = Price_Net + Price_Mal.z_Price
    End Sub

    Private Function Dtl_Form() As Frm_KH_Khadamat_Dtl
        Dim F As New Frm_KH_Khadamat_Dtl
        F.TableName = Name_TMP_Data
        ' The dialog gets the owner so that it can call SMA after each line it stores.
        F.Meform = Me
        Return F
    End Function
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If Not ESH_User.Mdl_User_New() Then Exit Sub
        Dtl_Form().ShowDialog(Me)
    End Sub
    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click, DGW.DoubleClick
        If DGW.CurrentRow Is Nothing OrElse Not ESH_User.Mdl_User_Edit() Then Exit Sub
        Dim F As Frm_KH_Khadamat_Dtl = Dtl_Form()
        ' The dialog is given the scratch row's ID_KH, so it edits that staged line.
        F.TableCode = Val(DGW.CurrentRow.Cells(8).Value & "")
        F.ShowDialog(Me)
    End Sub
    Public Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If DGW.CurrentRow Is Nothing OrElse Not ESH_User.Mdl_User_Delete() Then Exit Sub
        ' Removes only the staged line; the saved lines change when the invoice is saved.
        If E_Data.MsgBox_Delete(Me, Name_TMP_Data, "ID_KH", Val(DGW.CurrentRow.Cells(8).Value & ""), "", " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(2).Value & "'" & vbCrLf & " هستيد؟", True, False) Then SMA()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The guard also covers calls made without a click, for an invoice whose save button is
        ' hidden.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' The header, the detail account, at least one line, the date and the branch are checked
        ' in turn, and the first failure stops the save.
        If Val(txtCode.Text) < 1 Then E_Error.EmptyError(txtCode, Label1.Text) : Exit Sub
        If Z_S_Hesab.Text = Nothing Then E_Error.EmptyError(Z_S_Hesab, Z_S_Hesab.z_Caption) : Exit Sub
        If Not Z_S_Sarfasl.IS_Sarfasl_Ejbar(True) Then Exit Sub
        If DGW.RowCount = 0 Then E_Error.EmptyError(CmdSNew, "اقلام فاكتور") : Exit Sub
        If Not Mdls_Sanad.Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub
        If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
        ' DialogResult Yes closes the form when it is shown modally and tells the caller it was
        ' saved.
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    ''' <summary>Prints the saved invoice through the program's own services-invoice print.</summary>
    Public Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If TableCode > 0 Then MDL_KH_Print_Faktor(Me, TableCode)
    End Sub

    ''' <summary>The header under its (maybe new) number and its lines from the scratch table, then the voucher, in one transaction.</summary>
    Private Function S_Data() As Boolean
        Dim Code_KH As Long = Val(txtCode.Text)
        ' The number is checked for a clash only when it differs from the loaded one, so saving
        ' under the same number passes.
        If Code_KH <> TableCode AndAlso E_Data.Find_Data(Me, "Select Code_KH From KH_Khadamat Where Code_KH =" & Code_KH) <> Nothing Then
            E_Error.MDL_MsgBox("اين شماره فاکتور موجود مي باشد، لطفا شماره فاکتور ديگر وارد كنيد")
            Return False
        End If
        Dim S_HF As String
        If TableCode = 0 Then
            S_HF = "INSERT INTO KH_Khadamat (Code_KH,Date_KH,SN_KH,Code_H,Code_SF,Code_Pr,Code_Hz,Level_U,Sharh_KH,Name_KH,Tavasot,Tel,Takhfif_KH,Code_User,ID_SYS,BGN,BGM,Price_Kol,IS_Mal,Price_Mal,Price_Avarez,Code_Shobe) " &
                   "VALUES (@Code_KH,@Date_KH,@SN_KH,@Code_H,@Code_SF,@Code_Pr,@Code_Hz,@Level_U,@Sharh_KH,@Name_KH,@Tavasot,@Tel,@Takhfif_KH,@Code_User,@ID_SYS,1,0,@Price_Kol,@IS_Mal,@Price_Mal,@Price_Avarez,@Code_Shobe)"
        Else
            ' Matching on @Code_Old lets an edit renumber the invoice in place.
            S_HF = "Update KH_Khadamat Set Code_KH=@Code_KH,Date_KH=@Date_KH,SN_KH=@SN_KH,Code_H=@Code_H,Code_SF=@Code_SF,Code_Pr=@Code_Pr,Code_Hz=@Code_Hz,Level_U=@Level_U,Sharh_KH=@Sharh_KH,Name_KH=@Name_KH," &
                   "Tavasot=@Tavasot,Tel=@Tel,Takhfif_KH=@Takhfif_KH,Code_User=@Code_User,ID_SYS=@ID_SYS,Price_Kol=@Price_Kol,IS_Mal=@IS_Mal,Price_Mal=@Price_Mal,Price_Avarez=@Price_Avarez,Code_Shobe=@Code_Shobe Where Code_KH = @Code_Old"
        End If
        Dim Price_Net As Double = Price_Kala.z_Price - Price_Takhfif.z_Price
        Dim P As New Databank.ESH_ParametrCollection
        P.Add("@Code_KH", SqlDbType.Int, Code_KH)
        ' 0 for a new invoice, so the delete of old lines then matches no saved invoice number.
        P.Add("@Code_Old", SqlDbType.Int, TableCode)
        P.Add("@Date_KH", SqlDbType.VarChar, Z_Date1.Text)
        P.Add("@SN_KH", SqlDbType.VarChar, txtSN.Text)
        P.Add("@Code_H", SqlDbType.VarChar, Z_S_Hesab.z_ID & "")
        P.Add("@Code_SF", SqlDbType.Int, Z_S_Sarfasl.z_ID, True)
        P.Add("@Code_Pr", SqlDbType.SmallInt, Z_S_Project.z_ID, True)
        P.Add("@Code_Hz", SqlDbType.SmallInt, Z_S_Hazine.z_ID, True)
        ' Math.Max treats an unselected combo (-1) as the user's own level.
        P.Add("@Level_U", SqlDbType.TinyInt, ESH_User.z_User.Level_User + Math.Max(cmbUser.SelectedIndex, 0))
        P.Add("@Sharh_KH", SqlDbType.VarChar, txtSharh.Text)
        P.Add("@Name_KH", SqlDbType.VarChar, TxtName.Text)
        P.Add("@Tavasot", SqlDbType.VarChar, txtTavasot.Text)
        P.Add("@Tel", SqlDbType.VarChar, txtTel.Text)
        P.Add("@Takhfif_KH", SqlDbType.Money, Price_Takhfif.z_Price)
        P.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
        P.Add("@ID_SYS", SqlDbType.SmallInt, ID_SYS)
        ' Price_Kol stores the balance: the net plus tax and duty.
        P.Add("@Price_Kol", SqlDbType.BigInt, Price_Mandeh.z_Price)
        P.Add("@IS_Mal", SqlDbType.Bit, CHB_Mal.Checked)
        P.Add("@Price_Mal", SqlDbType.Money, IIf(CHB_Mal.Checked, Frm_A_Faktor.Price_Darsad(Price_Net, Darsad_Mal), 0))
        P.Add("@Price_Avarez", SqlDbType.Money, IIf(CHB_Mal.Checked, Frm_A_Faktor.Price_Darsad(Price_Net, Darsad_Avarez), 0))
        P.Add("@Code_Shobe", SqlDbType.Int, Z_SH_Shobe.z_ID, True)
        Dim PD As New Databank.ESH_ParametrCollection
        PD.Add("@Code_Old", SqlDbType.Int, TableCode)
        Dim PL As New Databank.ESH_ParametrCollection
        PL.Add("@Code_KH", SqlDbType.Int, Code_KH)
        If E_Data.Begin_Transaction("KH" & ID_SYS_TMP) Then
            ' AndAlso stops at the first failing step; old lines go under the old number, the
            ' header is written or renumbered, the staged lines follow under the new number, and
            ' then the voucher is posted.
            If E_Data.ExecuteNonquery(Me, "Delete From KH_Khadamat_DTL Where Code_KH = @Code_Old", CommandType.Text, PD.Params) AndAlso
               E_Data.ExecuteNonquery(Me, S_HF, CommandType.Text, P.Params) AndAlso
               E_Data.ExecuteNonquery(Me, "INSERT INTO KH_Khadamat_DTL (Code_KH,Code_KHS,Sharh,Price,Num_KH,Takhfif) Select @Code_KH,Code_KHS,Sharh,Price,Num_KH,Takhfif From " & Name_TMP_Data & " Order By ID_KH", CommandType.Text, PL.Params) AndAlso
               Mdl_KH_Sanad(Me, Code_KH) Then
                E_Data.Commit_Transaction("KH" & ID_SYS_TMP)
                ' From now on the form holds a saved invoice, so a later save updates it and print
                ' has a number.
                TableCode = Code_KH
                Return True
            End If
            ' Any failed step undoes the whole transaction, so header, lines and voucher change
            ' together or not at all.
            E_Data.RollBack_Transaction(Me, "KH" & ID_SYS_TMP)
        End If
        Return False
    End Function
End Class
