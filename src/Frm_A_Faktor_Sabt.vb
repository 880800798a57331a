' Handles the item grid and saving for the invoice form. SMA creates three temporary tables once
' per form instance, for item lines, visitor shares and extra costs. It fills them from a stored
' invoice or a source invoice when one is given, and for a return it copies the original invoice's
' header. It then reloads the grid from the item table and totals the line sums. CmdSNew_Click and
' CmdSEdit_Click open Frm_A_F_Sabt on the same item table name, so line changes land there.
' MDL_Ob_ENTM inverts the Enabled state of the editing controls, so calls must stay balanced, and
' CmdSave_Click validates, stores through S_Data and inverts them back.
Partial Public Class Frm_A_Faktor
    Inherits ESH.Tools.Form

    Public Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        ' Late-bound check on the sender; SMA hides this button for a return whose original
        ' invoice is not found, and a hidden button must not open the dialog.
        If sender.visible = False Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If Not RALVELIN_User.Mdl_User_Edit() Then Exit Sub
        ' Declared as Object, so every property set below is late-bound and only checked at run
        ' time.
        Dim xSet As Object = New Frm_A_F_Sabt(CLng(Z_Person.z_ID), True, SF_Noe_Price)
        xSet.N_F = Noe_Faktor
        xSet.Meform = Me
        ' The last grid cell is ID_FF, the identity of the line in the temporary table, which
        ' tells the dialog which row to edit.
        xSet.TableCode = DGW.CurrentRow.Cells(DGW.CurrentRow.Cells.Count - 1).Value
        ' The dialog works on the same temporary table SMA created, so SMA must have run before
        ' either line button is used.
        xSet.TableName = Name_TMP_Data
        ' Val turns an empty or non-numeric code into 0.
        xSet.cCode_F = Val(txtCode.Text)
        xSet.cDate_F = Z_Date1.Text
        xSet.Code_F_B = Code_F_B
        xSet.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Same setup as editing, but TableCode is left as Nothing so the dialog adds a line instead of
    ''' editing one.
    ''' </summary>
    Public Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        If sender.visible = False Then Exit Sub
        If Not RALVELIN_User.Mdl_User_New Then Exit Sub
        CmdSNew.Focus()
        Dim xSet As Object = New Frm_A_F_Sabt(CLng(Z_Person.z_ID), True, SF_Noe_Price)
        xSet.N_F = Noe_Faktor
        xSet.cCode_F = Val(txtCode.Text)
        xSet.cDate_F = Z_Date1.Text
        xSet.Code_F_B = Code_F_B
        xSet.TableCode = Nothing
        xSet.TableName = Name_TMP_Data
        xSet.Meform = Me
        xSet.ShowDialog(Me)
    End Sub
    Public Sub MDL_Ob_ENTM()
        ' Each IIf inverts the control's current state. If Save is enabled before the call, it is
        ' disabled after it, and Print is set to match Save rather than being toggled itself.
        CmdSave.Enabled = IIf(CmdSave.Enabled, False, True)
        cmdPrint.Enabled = CmdSave.Enabled
        CmdSNew.Enabled = IIf(CmdSNew.Enabled, False, True)
        CmdSEdit.Enabled = IIf(CmdSEdit.Enabled, False, True)
        CmdSDelete.Enabled = IIf(CmdSDelete.Enabled, False, True)
        txtCode.Enabled = IIf(txtCode.Enabled, False, True)
        txtSharh.Enabled = IIf(txtSharh.Enabled, False, True)
        Z_Date1.Enabled = IIf(Z_Date1.Enabled, False, True)
        cmbUser.Enabled = IIf(cmbUser.Enabled, False, True)
        DGW.Enabled = IIf(DGW.Enabled, False, True)
        txtSN.Enabled = IIf(txtSN.Enabled, False, True)
        Price_Takhfif.Enabled = IIf(Price_Takhfif.Enabled, False, True)
        cmd_Vizit.Enabled = IIf(cmd_Vizit.Enabled, False, True)
        cmd_Hazine.Enabled = IIf(cmd_Hazine.Enabled, False, True)
        CmdNew.Enabled = IIf(CmdNew.Enabled, False, True)

        ' Only one way of naming the counterparty is editable: the person selector, or the account
        ' and Sarfasl pair. The unused side is forced off, not toggled.
        If IS_Person Then
            Z_Person.Enabled = IIf(Z_Person.Enabled, False, True)
            Z_S_Hesab.Enabled = False
            Z_S_Sarfasl.Enabled = False
        Else
            Z_Person.Enabled = False
            Z_S_Hesab.Enabled = IIf(Z_S_Hesab.Enabled, False, True)
            Z_S_Sarfasl.Enabled = IIf(Z_S_Sarfasl.Enabled, False, True)
        End If
        Z_S_Project.Enabled = IIf(Z_S_Project.Enabled, False, True)
        Z_S_Hazine.Enabled = IIf(Z_S_Hazine.Enabled, False, True)
        TxtName.Enabled = IIf(TxtName.Enabled, False, True)
        txtTavasot.Enabled = IIf(txtTavasot.Enabled, False, True)
        txtTel.Enabled = IIf(txtTel.Enabled, False, True)
        cmbBGN.Enabled = IIf(cmbBGN.Enabled, False, True)
        ' A Tag of "1" keeps this combo locked whatever the toggle produced.
        If cmbBGN.Tag = "1" Then cmbBGN.Enabled = False

        ' The tax checkbox is not toggled; whether it is enabled depends only on a positive tax
        ' percent.
        If Darsad_Mal > 0 Then
            CHB_Mal.Enabled = True
            ' A new invoice defaults to taxed whenever a tax percent is set; a new return keeps its
            ' source invoice's flag.
            If TableCode = Nothing And Not Is_Barghasht Then
                CHB_Mal.Checked = True
            End If
        Else
            CHB_Mal.Enabled = False
        End If
        ' A return keeps the header links of its original invoice, so those selectors stay locked
        ' after every toggle.
        If Is_Barghasht Then
            CmdNew.Enabled = False

            Z_S_Hesab.Enabled = False
            Z_S_Sarfasl.Enabled = False
            Z_S_Project.Enabled = False
            Z_S_Hazine.Enabled = False
            Z_Person.Enabled = False
            CHB_Mal.Enabled = False
        End If
    End Sub
    Public Sub SMA()
        Dim xSelect As String = ""

        ' Both percents are selected from A_Setting; the returned value becomes Darsad_Mal, and it
        ' enables the tax checkbox only when above zero.
        Darsad_Mal = E_Data.Find_Dual_Data(Me, "Select Darsad_Mal , Darsad_Avarez From A_Setting", Darsad_Avarez)
        If Darsad_Mal > 0 Then
            CHB_Mal.Enabled = True
        Else
            CHB_Mal.Enabled = False
        End If

        ' Name_TMP_Data being set marks the tables as created, so only the first call builds and
        ' fills them; later calls just reload the grid.
        If Name_TMP_Data = Nothing Then
            ' The "#" prefix makes the item table a SQL Server local temporary table, tied to the
            ' creating connection; the other two names have no prefix.
            Name_TMP_Data = "#" & Mdl_TMP_Name(MyBase.Name, True)
            Tmp_Vizit_Filde = Mdl_TMP_Name("Vizitor_" & MyBase.Name, True)
            Tmp_Hazine_Filde = Mdl_TMP_Name("Hazine_" & MyBase.Name, True)
            Dim Tmp_Vizit As String = "CREATE TABLE  " & Tmp_Vizit_Filde & " (ID_FAV bigInt IDENTITY(1,1) NOT NULL,Code_AV smallint NOT NULL,Ravesh tinyint NOT NULL,Darsad money NOT NULL,Noe tinyint NOT NULL,Vaset bit,Chap Bit NOT NULL) "
            Dim Tmp_Hazine As String = "CREATE TABLE  " & Tmp_Hazine_Filde & " (ID_FHZ bigInt IDENTITY(1,1) NOT NULL,Code_AHZ smallint NOT NULL,Name_FHZ varchar(50)  COLLATE Arabic_CI_AS  Not Null ,Ravesh tinyint NOT NULL,Darsad money NOT NULL,Noe tinyint NOT NULL, Price_H Money NULL) "
            Dim Tmp_F_D As String = "CREATE TABLE  " & Name_TMP_Data & " (ID_FF bigInt IDENTITY(1,1) NOT NULL,Code_AN bigInt Not Null,Code_K bigInt NOT NULL,Sharh_K varchar(50) COLLATE Arabic_CI_AS NOT NULL,Code_VH smallint NOT NULL,Num_F Money NOT NULL,Zarib real NOT NULL ,Price money NOT NULL,Takhfif Money Not Null,Takhfif_P smallMoney Not Null, Price_M Money Not Null, ID_FF_B bigInt Null,Fild1 varchar(20) COLLATE Arabic_CI_AS ,Fild2 varchar(20) COLLATE Arabic_CI_AS) ON [PRIMARY]"
            ' All three CREATE statements run as one batch; if it fails, the grid is not loaded.
            If Not E_Data.Sql_Command(Me, Tmp_Vizit & vbNewLine & Tmp_Hazine & vbNewLine & Tmp_F_D) Then Exit Sub
            ' When an existing invoice is opened, its lines, visitor rows and cost rows are copied
            ' in their stored order; IDENTITY then gives them fresh ID_FF values in the temporary
            ' table.
            If TableCode > 0 Then
                If Not E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2) Select Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2 From A_Faktor_DTL Where Code_F =" & Val(TableCode) & " Order By ID_FF") Then Exit Sub
                If Not E_Data.Sql_Command(Me, "INSERT INTO " & Tmp_Vizit_Filde & " (Code_AV,Ravesh,Darsad,Noe,Vaset,chap) Select Code_AV,Ravesh,Darsad,Noe,Vaset,isnull(chap,0) From A_Vizit Where Code_F =" & Val(TableCode) & " Order By Code_FAV") Then Exit Sub
                If Not E_Data.Sql_Command(Me, "INSERT INTO " & Tmp_Hazine_Filde & " (Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe,Price_H) Select Code_AHZ,Name_FHZ,Ravesh,Darsad,Noe,Price_H From A_Hazine Where Code_F =" & Val(TableCode) & " Order By Code_AHZ") Then Exit Sub
            End If

            If Code_K2F > 0 Then
                ' Lines from another invoice are copied with Price_M reset to 0.
                If Not E_Data.Sql_Command(Me, "INSERT INTO " & Name_TMP_Data & "(Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,Price_M,ID_FF_B,Fild1,Fild2) Select Code_AN,Code_K,Sharh_K,Code_VH,Num_F,Zarib,Price,Takhfif,Takhfif_P,0 as Price_M,ID_FF_B,Fild1,Fild2 From A_Faktor_DTL Where Code_F =" & Code_K2F & " Order By ID_FF") Then Exit Sub
            End If
            ' For a return, Code_F_B is the original invoice's code; for a stored return it is
            ' read from that return's own row.
            If Is_Barghasht Then
                Dim Data_FB As New DataSet
                If TableCode > 0 Then
                    Code_F_B = E_Data.Find_Data(Me, "Select Code_F_B From A_Faktor Where Code_F=" & Val(TableCode))
                End If
                ' Code_F_B is placed directly in the SQL; if no row matches, the branch below
                ' blocks all editing.
                If Not E_Data.Open_Data(Me, Data_FB, "Select * from A_Faktor Where Code_F =" & Code_F_B, , "DB") Then Exit Sub
                Dim D_T As DataTable = Data_FB.Tables("DB")
                CmdNew.Visible = False
                ' Without an original invoice, a return cannot be built, so Save and all line
                ' commands are hidden.
                If D_T.Rows.Count = 0 Then
                    CmdSave.Visible = False
                    CmdSDelete.Visible = False
                    CmdSEdit.Visible = False
                    CmdSNew.Visible = False
                    CmdNew.Visible = False
                Else
                    Date_FB = D_T.Rows(0)("Date_F").ToString
                    Z_Date1.Text = Date_FB
                    Z_Person.z_ID = RALVELIN_Public.Null_Load(D_T.Rows(0)("Code_AP"))
                    Z_S_Hesab.z_ID = D_T.Rows(0)("Code_H").ToString
                    Z_S_Sarfasl.z_ID = RALVELIN_Public.Null_Load(D_T.Rows(0)("Code_SF"))
                    Z_S_Hazine.z_ID = RALVELIN_Public.Null_Load(D_T.Rows(0)("Code_Hz"))
                    Z_S_Project.z_ID = RALVELIN_Public.Null_Load(D_T.Rows(0)("Code_Pr"))
                    TxtName.Text = D_T.Rows(0)("Name_F").ToString
                    txtTavasot.Text = D_T.Rows(0)("Tavasot").ToString
                    txtTel.Text = D_T.Rows(0)("Tel").ToString
                    ' The tax flag is copied only for a new return; a stored return keeps its own
                    ' flag.
                    If TableCode = Nothing Then
                        CHB_Mal.Checked = D_T.Rows(0)("IS_MAL").ToString
                    End If
                    cmbUser.SelectedIndex = 0
                    ' This toggles the controls, and because Is_Barghasht is set, the inherited
                    ' header fields end up locked.
                    MDL_Ob_ENTM()
                    D_T = Nothing
                End If
            End If
        End If
        Dim org_ As Int64 = 0

        Dim Price_Total As Double

        ' Remembers the selected row so it can be selected again after the reload.
        If DGW.RowCount > 0 Then org_ = DGW.CurrentRow.Index
        ' Column positions matter: 0 row number, 9 line total, 10 Zarib, 11 ID_FF, and SMA_Title
        ' and the loop index by them. The line total is Num_F × (Price − Takhfif), so 3 units at
        ' 1000 with 100 discount give 2700.
        xSelect = "Select ROW_NUMBER() OVER(ORDER BY ID_FF) as 'radif',Code_AN,FK.Code_K,Name_K,FK.Sharh_K,FK.Num_F ,A_Vahed.Name_VH
            ,Convert(bigint,FK.Price),Convert(bigint,FK.Takhfif)
            , Convert(Bigint,FK.Num_F * (Convert(Bigint,FK.Price)-FK.Takhfif)) as Jame,FK.Zarib,FK.ID_FF 
            from " & Name_TMP_Data & " FK Inner Join A_T_Kala On FK.Code_K = A_T_Kala.Code_K Inner Join A_Vahed On FK.Code_VH = A_Vahed.Code_VH Order By ID_FF"
        If Not E_Data.SMA(Me, DGW, xSelect) Then
            Exit Sub
        End If

        SMA_Title()
        DGW.Focus()

        Price_Kala.Clear()
        ' A Tag of -1 keeps a discount amount the user already typed.
        If Price_Takhfif.Tag <> -1 Then Price_Takhfif.Clear()
        Price_Mandeh.Clear()
        If DGW.Rows.Count > 0 Then
            DGW.Rows(0).Selected = True
            For X As Int32 = 0 To DGW.RowCount - 1
                Price_Total += Val(DGW.Rows(X).Cells(9).Value)
                ' When TableName holds an ID_FF, that row is the one selected again. TableName is
                ' then cleared, so the match is used only once.
                If Val(TableName) = DGW.Rows(X).Cells(11).Value Then
                    org_ = X
                    TableName = Nothing
                End If
            Next
        End If
        Price_Kala.z_Price = Price_Total
        ' The visitor and cost sums are kept in Tags, worked out from the goods total and the
        ' total less the discount.
        Price_Vizitor.Tag = Sum_Vizitor(Price_Kala.z_Price, (Price_Kala.z_Price - Price_Takhfif.z_Price), False)
        Price_Hazine.Tag = Sum_Hazine(Price_Kala.z_Price, (Price_Kala.z_Price - Price_Takhfif.z_Price))
        DGW.Columns(5).DefaultCellStyle.Format = "############0.####"
        DGW.Columns(7).DefaultCellStyle.Format = "###,###,###,##0"
        DGW.Columns(8).DefaultCellStyle.Format = "###,###,###,##0"
        DGW.Columns(9).DefaultCellStyle.Format = "###,###,###,##0"
        Price_Kala_Z_Change(Price_Kala, Nothing)

        ' Row 0 was already selected above, so only a later remembered row is selected again.
        If DGW.RowCount > org_ And org_ > 0 Then DGW.Rows(org_).Selected = True
    End Sub
    ''' <summary>
    ''' The visible columns take 97% of the grid width; Zarib and ID_FF stay loaded but hidden,
    ''' because the edit and reselect code reads them.
    ''' </summary>
    Private Sub SMA_Title()

        With DGW
            .Columns(0).Width = .Width * (5 / 100)
            .Columns(1).Width = .Width * (5 / 100)
            .Columns(2).Width = .Width * (7 / 100)
            .Columns(3).Width = .Width * (15 / 100)
            .Columns(4).Width = .Width * (15 / 100)
            .Columns(5).Width = .Width * (10 / 100)
            .Columns(6).Width = .Width * (10 / 100)
            .Columns(7).Width = .Width * (10 / 100)
            .Columns(8).Width = .Width * (7 / 100)
            .Columns(9).Width = .Width * (13 / 100)
            .Columns(10).Visible = False
            .Columns(11).Visible = False

            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "انبار"
            .Columns(2).HeaderText = "كد كالا"
            .Columns(3).HeaderText = "نام كالا"
            .Columns(4).HeaderText = "شرح كالا"
            .Columns(5).HeaderText = "تعداد"
            .Columns(6).HeaderText = "واحد كالا"
            .Columns(7).HeaderText = "مبلغ"
            .Columns(8).HeaderText = "تخفيف"
            .Columns(9).HeaderText = "جمع كل"
            .Columns(10).HeaderText = "Zarib"
            .Columns(11).HeaderText = "ID_FF"
        End With
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Cleared first, so the flag is True only after a save that succeeded.
        xSave_Print = False
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        ' In branch mode, a new invoice is given the next number before the code is validated.
        If IS_Shobe And TableCode = Nothing Then
            txtCode.Text = Mdl_AN_Max_Faktor(Me, Noe_Faktor, 0)
        End If
        If Not txtCode.Check_Validate(Nothing) Then Exit Sub
        ' Requires the counterparty field that MDL_Ob_ENTM left editable: the person, or the
        ' account (plus Sarfasl when that is mandatory).
        If IS_Person Then
            If Z_Person.Text = Nothing Then
                E_Error.EmptyError(Z_Person, Z_Person.z_Caption, "")
                Exit Sub
            End If
        Else
            If Z_S_Hesab.Text = Nothing Then
                E_Error.EmptyError(Z_S_Hesab, Z_S_Hesab.z_Caption, "")
                Exit Sub
            End If
            If Not Z_S_Sarfasl.IS_Sarfasl_Ejbar(True) Then Exit Sub
        End If
        If Not Mdls_Sanad.Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub
        If Not Z_SH_Shobe.Check_Validate() Then Exit Sub
        If DGW.RowCount = 0 Then Exit Sub
        If S_Data() Then
            xSave_Print = True
            RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.Add, txtCode.Text, Me.Text & " به مبلغ " & Price_Mandeh.z_Price & txtSharh.Text)
            ' Back_SMA tells callers that stored data changed.
            Back_SMA = Windows.Forms.DialogResult.Yes
            ' Inverts the controls back from edit mode.
            MDL_Ob_ENTM()
            ' The form is cleared only for a real Save click. Any other sender leaves the saved
            ' invoice on screen, with xSave_Print showing whether the save succeeded.
            If sender.name = CmdSave.Name Then
                Empty()
                CmdNew.Focus()
            End If

        End If
    End Sub

End Class
