''' <summary>
''' Records a change of state for one check by writing a new accounting voucher whose lines reverse
''' or extend the voucher the check currently points to. Issued checks live in K_Check_S and
''' received checks in K_V_Check. The constructor fixes the operation kind, the check key and an
''' optional date. Load calls L_Data, which picks the check table from the kind, fills the display
''' fields, keeps the current voucher and branch, and calls SMA to list the voucher lines tied to
''' the check. CmdSave_Click checks the date and calls S_Data, which builds the header insert, the
''' check update and the line inserts for that kind and passes them together to K_Sanad_Save_Trans;
''' TableName and Code_KS set by L_Data are read by both SMA and S_Data, so L_Data must run first.
''' </summary>
Public Class Frm_K_Vosol

    ''' <summary>
    ''' Kind of operation being recorded; values below 100 select the issued-check table and values
    ''' above 100 the received-check table, in both L_Data and S_Data.
    ''' </summary>
    Dim cNoe_Vosol As mdls_Khazaneh.Zen_Noe_Check
    ''' <summary>
    ''' Key of the check row; S_Data also writes it into the new voucher header under the column
    ''' named by TableName.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Either Code_Check or Code_VC, set in L_Data; SMA filters K_Sanad on this column and S_Data
    ''' inserts TableCode into it.
    ''' </summary>
    Public TableName As String

    ''' <summary>
    ''' Voucher the check is currently linked to, loaded in L_Data; S_Data reads it as Me.Code_KS
    ''' because its local Code_KS holds the new voucher number.
    ''' </summary>
    Dim Code_KS As Long
    Dim Code_Shobe_Check As Long
    ''' <summary>
    ''' Set only when the constructor received a date, so Load keeps that date instead of MeDate.
    ''' </summary>
    Dim Date_Vosol_Given As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DGW.ClearSelection()
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' TableCode is assigned only for a positive key, so a zero argument leaves the form without a
    ''' check and Load disables saving. Only the return, loss and void kinds replace the window
    ''' title; Me.Text also labels the error reports and the user log entry.
    ''' </summary>
    Friend Sub New(ByVal cNoe_Vosol As mdls_Khazaneh.Zen_Noe_Check, Optional ByVal Code_V_Check As Long = 0, Optional ByVal Date_Vosol As String = Nothing)
        Me.cNoe_Vosol = cNoe_Vosol
        If Code_V_Check > 0 Then TableCode = Code_V_Check
        InitializeComponent()

        If Date_Vosol <> Nothing Then
            Z_Date1.Text = Date_Vosol
            Date_Vosol_Given = Date_Vosol
        End If

        Select Case Me.cNoe_Vosol
            Case mdls_Khazaneh.Zen_Noe_Check.c_Barghasht, mdls_Khazaneh.Zen_Noe_Check.V_Barghasht, mdls_Khazaneh.Zen_Noe_Check.V_Kharj_Barghasht, mdls_Khazaneh.Zen_Noe_Check.V_Hesab_Barghasht
                Me.Text = "برگشت چک"
            Case mdls_Khazaneh.Zen_Noe_Check.c_Mafghod
                Me.Text = "اعلام مفقودی چک"
            Case mdls_Khazaneh.Zen_Noe_Check.c_Ebtal
                Me.Text = "ابطال چک"
        End Select
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' MeDate fills the posting date only when the constructor supplied none.
        If Date_Vosol_Given = Nothing Then Z_Date1.Text = MeDate
        txt_Matn.Clear()
        DGW.ClearSelection()

        ' Without a check key there is no current voucher to work from, so saving is disabled
        ' instead of letting S_Data run with TableCode 0.
        If TableCode > 0 Then
            Call L_Data()
        Else
            CmdSave.Enabled = False
        End If

    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Save is ignored when the button is hidden or disabled, which also covers direct calls to
        ' this public handler; Mdl_Sanad_Date must accept the posting date before anything is
        ' written.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Not Mdl_Sanad_Date(Z_Date1.Text) Then Exit Sub

        Call S_Data()
        txt_Matn.Focus()
    End Sub

    ''' <summary>
    ''' Lists the lines of every voucher whose header carries this check's key in the TableName
    ''' column, so earlier vouchers for the same check appear with the current one, ordered by
    ''' voucher number.
    ''' </summary>
    Public Sub SMA()
        Dim Sql As String = ""
        ' ROW_NUMBER supplies the row counter column, and the header and line descriptions are
        ' joined with a space into one column.
        Sql = "Select ROW_NUMBER() OVER(ORDER BY K_SSanad.Code_KS) as 'radif',Code_H,Code_SF,Sharh_KS + ' ' + Sharh,Bed,Bes,Code_Pr,Code_HZ" & _
                " from K_SSanad INNER JOIN K_Sanad On K_Sanad.Code_KS = K_SSanad.Code_KS" & _
                " Where " & TableName & " = " & TableCode & _
                " Order By K_SSanad.Code_KS"

        ' When E_Data.SMA reports failure, the layout below is skipped, since it addresses columns
        ' 0 to 7 by position.
        If Not E_Data.SMA(Me.Parent, DGW, Sql, -1, -1) Then Exit Sub

        With DGW
            ' Widths are fractions of the grid width adding up to 0.94; for a 1000-pixel grid the
            ' description column gets 480 pixels and the counter 30.
            .Columns(0).Width = .Width * 0.03
            .Columns(1).Width = .Width * 0.1
            .Columns(2).Width = .Width * 0.05
            .Columns(3).Width = .Width * 0.48
            .Columns(4).Width = .Width * 0.1
            .Columns(5).Width = .Width * 0.1
            .Columns(6).Width = .Width * 0.04
            .Columns(7).Width = .Width * 0.04

            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد حساب"
            .Columns(2).HeaderText = "سرفصل"
            .Columns(3).HeaderText = "شرح"
            .Columns(4).HeaderText = "بدهكار"
            .Columns(5).HeaderText = "بستانكار"
            .Columns(6).HeaderText = "پروژه"
            .Columns(7).HeaderText = "هزينه"
        End With
        DGW.Focus()
        ' The first row is selected only when one exists, so an empty result does not index a
        ' missing row.
        If DGW.Rows.Count > 0 Then DGW.Rows(0).Selected = True
    End Sub
    ''' <summary>
    ''' Loads one check's details and its current voucher, then refreshes the grid; any runtime
    ''' error jumps to L0 and is shown through E_Error.Error_Box.
    ''' </summary>
    Public Sub L_Data()
        On Error GoTo L0

        Dim DS As New DataSet
        Dim Sql As String = ""
        ' Each branch sets TableName as well as the query; both queries return the same columns in
        ' the same order, so the filling below works for either table.
        If cNoe_Vosol < 100 Then
            TableName = "Code_Check"
            Sql = "Select SN_Check,Price,Babat,Date_S,Date_V,dbo.K_Name_B(Code_Check) as Name_HB,Code_KS,Code_Shobe from K_Check_S Where Code_Check = " & TableCode
        End If
        If cNoe_Vosol > 100 Then
            TableName = "Code_VC"
            Sql = "Select SN_VC,Price,Babat,Date_S,Date_V,Name_K_Bank + ' شعبه ' + Shobe as Name_HB,Code_KS,Code_Shobe from K_V_Check" & _
                    " Inner Join K_Bank On K_V_Check.Code_K_Bank = K_Bank.Code_K_Bank" & _
                    " Where Code_VC = " & TableCode
        End If

        If Not E_Data.Open_Data(Me, DS, Sql, Nothing, "DB") Then Exit Sub

        Dim DT As DataTable = DS.Tables("DB")
        ' With no matching row the method returns before Code_KS is set or SMA runs.
        If DT.Rows.Count = 0 Then Exit Sub
        ' Columns are read by position; Date_S goes into Z_Date_C and Date_V into Z_Date_S, and
        ' S_Data relies on that mapping for the @DATE_S@ and @DATE_V@ placeholders.
        txtNum.Text = DT.Rows(0).Item(0).ToString
        ' A null price makes CDbl fail, which routes to the L0 error box.
        z_Price1.z_Price = CDbl(DT.Rows(0).Item(1).ToString)
        txtBabat.Text = DT.Rows(0).Item(2).ToString
        Z_Date_C.Text = DT.Rows(0).Item(3).ToString
        Z_Date_S.Text = DT.Rows(0).Item(4).ToString
        txtBank.Text = DT.Rows(0).Item(5).ToString

        ' This is the voucher whose lines S_Data reverses or copies; the branch is kept for the
        ' header insert, where zero becomes Null.
        Code_KS = CLng(DT.Rows(0).Item("Code_KS").ToString)
        Code_Shobe_Check = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_Shobe"))

        ' SMA depends on TableName, which is set above.
        Call SMA()
        DT = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    ''' <summary>
    ''' Enter moves focus from txt_Matn to Z_Date1 and from Z_Date1 to CmdSave; other keys and other
    ''' senders are ignored.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Select Case e.KeyChar
            Case Chr(13)
                Select Case sender.Name
                    Case txt_Matn.Name
                        Z_Date1.Focus()
                    Case Z_Date1.Name
                        CmdSave.Focus()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Builds every statement for the chosen kind and saves them together; returns True on success
    ''' and False on an early exit or runtime error.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0

        ' This local Code_KS is the new voucher number and shadows the field; Me.Code_KS always
        ' means the check's current voucher.
        Dim Code_KS As Long = E_Data.Max_Data(Me, "K_Sanad", "Code_KS", 1)
        Dim Sql As String = ""

        Dim Code_H1 As String = ""

        Dim Sql_S_Sanad_Bes As String = ""
        Dim Sql_S_Sanad_Bed As String = ""
        Dim V_Sharh As String = ""

        Dim Code_Pr As Long
        Dim Code_HZ As Long
        Dim Code_SF As Long

        Dim SMS As String = Nothing
        ' Quotes are doubled because the text is placed inside SQL string literals as the
        ' description of every new line.
        Dim Matn_Sql As String = Replace(txt_Matn.Text, "'", "''")

        Select Case cNoe_Vosol

            ' Issued check passed: one credit line for the full price on the bank account reached
            ' through K_Daste, with project and cost taken from the check; the default statement
            ' after the Select also reverses the current voucher's master lines.
            Case mdls_Khazaneh.Zen_Noe_Check.c_Pass

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_C_Pass From K_Setting")
                ' Find_Dual_Data returns the first column, and as used here the second column
                ' arrives in Code_SF.
                Code_H1 = E_Data.Find_Dual_Data(Me, "SELECT B.Code_H_MJ, B.Code_SF_MJ FROM dbo.K_Check_S AS CH INNER JOIN dbo.K_Daste AS D ON CH.Code_KD = D.Code_KD INNER JOIN dbo.K_HBank AS B ON D.Code_HB = B.Code_HB Where Code_Check =" & TableCode, Code_SF, Nothing, Nothing, Nothing, Nothing, Nothing)

                Code_Pr = E_Data.Find_Dual_Data(Me, "Select Code_PR,Code_HZ From K_Check_S Where Code_Check = " & TableCode, Code_HZ, Nothing, Nothing, Nothing, Nothing, Nothing)

                Sql_S_Sanad_Bed = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                   " Values ( " & Code_KS & ", '" & Replace(Code_H1, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_SF) & ", '" & Matn_Sql & "', 0, " & z_Price1.z_Price & "," & _
                                                 RALVELIN_Public.Null_Save(Code_Pr) & " ," & RALVELIN_Public.Null_Save(Code_HZ) & " ,  1 ,0) "

            ' Return, loss and void of an issued check copy the current voucher's non-master lines
            ' with Bed and Bes swapped; the default statement does the same for master lines,
            ' giving a full reversal, and SMS code CB is sent afterwards.
            Case mdls_Khazaneh.Zen_Noe_Check.c_Barghasht

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_C_Barghasht From K_Setting")

                Sql_S_Sanad_Bed = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS
                SMS = "CB"
            Case mdls_Khazaneh.Zen_Noe_Check.c_Mafghod

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_C_Mafghod From K_Setting")

                Sql_S_Sanad_Bed = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS
                SMS = "CB"
            Case mdls_Khazaneh.Zen_Noe_Check.c_Ebtal

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_C_Ebtal From K_Setting")

                Sql_S_Sanad_Bed = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS
                SMS = "CB"
            ' The column list here names Bes before Bed, so the values 0 and the price put the
            ' price in Bed: a debit to the cash box account found through Code_HS.
            Case mdls_Khazaneh.Zen_Noe_Check.V_Vosol

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Vosol From K_Setting")
                Dim Code_Sm As Long
                Code_Pr = E_Data.Find_Dual_Data(Me, "Select Code_PR,Code_HZ,Code_HS From K_V_Check  Where Code_VC = " & TableCode, Code_HZ, Code_Sm, Nothing, Nothing, Nothing, Nothing)

                Code_H1 = E_Data.Find_Dual_Data(Me, "SELECT Code_H_SMJ, Code_SF_SMJ FROM K_Sandogh Where Code_HS =" & Code_Sm, Code_SF, Nothing, Nothing, Nothing, Nothing, Nothing)

                Sql_S_Sanad_Bed = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                   " Values ( " & Code_KS & ", '" & Replace(Code_H1, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_SF) & ", '" & Matn_Sql & "', 0, " & z_Price1.z_Price & "," & _
                                                 RALVELIN_Public.Null_Save(Code_Pr) & " ," & RALVELIN_Public.Null_Save(Code_HZ) & " ,  1 ,0) "


            ' Debits the bank account from the check's Code_HB and reverses only the non-master
            ' lines, because setting Sql_S_Sanad_Bes here skips the default master-line reversal.
            Case mdls_Khazaneh.Zen_Noe_Check.V_Hesab_Vosol

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Vosol From K_Setting")
                Dim Code_HB As Long
                Code_Pr = E_Data.Find_Dual_Data(Me, "Select Code_PR,Code_HZ,Code_HB From K_V_Check  Where Code_VC = " & TableCode, Code_HZ, Code_HB, Nothing, Nothing, Nothing, Nothing)

                Code_H1 = E_Data.Find_Dual_Data(Me, "SELECT Code_H_MJ, Code_SF_MJ FROM K_HBank Where Code_HB =" & Code_HB, Code_SF, Nothing, Nothing, Nothing, Nothing, Nothing)

                ' This test comes after the K_HBank lookup, which therefore has already run with
                ' Code_HB 0; exiting here writes nothing.
                If Code_HB = 0 Then
                    E_Error.MDL_MsgBox("کد حساب بانکی خالی می باشد", 0, "", 0)
                    Exit Function
                End If

                Sql_S_Sanad_Bed = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                   " Values ( " & Code_KS & ", '" & Replace(Code_H1, "'", "''") & "', " & RALVELIN_Public.Null_Save(Code_SF) & ", '" & Matn_Sql & "', " & z_Price1.z_Price & ",0, " & _
                                                 RALVELIN_Public.Null_Save(Code_Pr) & " ," & RALVELIN_Public.Null_Save(Code_HZ) & " ,  1 ,0) "

                Sql_S_Sanad_Bes = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS

            ' Received-check return and loss reverse the whole current voucher, like the
            ' issued-check cases, but send SMS code VB.
            Case mdls_Khazaneh.Zen_Noe_Check.V_Barghasht

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Barghasht From K_Setting")

                Sql_S_Sanad_Bed = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS
                SMS = "VB"

            Case mdls_Khazaneh.Zen_Noe_Check.V_Mafghod

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Mafghod From K_Setting")

                Sql_S_Sanad_Bed = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS
                SMS = "VB"

            Case mdls_Khazaneh.Zen_Noe_Check.V_Kharj_Barghasht, mdls_Khazaneh.Zen_Noe_Check.V_Hesab_Barghasht

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Barghasht From K_Setting")
                Dim Code_KS_V As Long

                ' Code_FKS is the check's first voucher, compared below with the voucher in its
                ' Code_KS column.
                Dim Code_FKS = E_Data.Find_Dual_Data(Me, "Select Code_FKS,Code_KS From K_V_Check Where Code_VC = " & TableCode, Code_KS_V, Nothing, Nothing, Nothing, Nothing, Nothing)

                Select Case Code_FKS
                    ' When they match, every line of that voucher is reversed and marked master,
                    ' and the Bed statement becomes a SELECT that inserts nothing, keeping the
                    ' array at five entries.
                    Case Code_KS_V
                        Sql_S_Sanad_Bes = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                            " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,1" & _
                                            " From K_SSanad" & _
                                            " Where Code_KS = " & Code_FKS
                        Sql_S_Sanad_Bed = "Select 12 as Code_d "
                    ' Otherwise the current voucher's non-master lines are reversed as non-master
                    ' and the first voucher's non-master lines are reversed as master.
                    Case Else
                        Sql_S_Sanad_Bes = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                          " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,0" & _
                                          " From K_SSanad" & _
                                          " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS

                        Sql_S_Sanad_Bed = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                            " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,1" & _
                                            " From K_SSanad" & _
                                            " Where Is_Master = 0 AND Code_KS = " & Code_FKS
                End Select
                SMS = "VB"
            ' Reverses the current voucher's non-master lines marked as master, and the first
            ' voucher's non-master lines with their own flag.
            Case mdls_Khazaneh.Zen_Noe_Check.V_Kharj_Mafghod, mdls_Khazaneh.Zen_Noe_Check.V_Hesab_Mafghod

                V_Sharh = E_Data.Find_Data(Me, "Select Sharh_V_Mafghod From K_Setting")

                Dim Code_FKS = E_Data.Find_Data(Me, "Select Code_FKS From K_V_Check Where Code_VC = " & TableCode)

                Sql_S_Sanad_Bes = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,1" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Me.Code_KS


                Sql_S_Sanad_Bed = " INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 0 AND Code_KS = " & Code_FKS
                SMS = "VB"

            Case Else
                ' Any other kind returns False without writing anything.
                Exit Function
        End Select

        ' Kinds that left this empty get the reversal of the current voucher's master lines; a
        ' line with Bed 500 and Bes 0 is copied as Bed 0 and Bes 500.
        If Sql_S_Sanad_Bes = "" Then
            Sql_S_Sanad_Bes = "INSERT INTO K_SSanad (Code_KS, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Is_Master)" & _
                                  " Select " & Code_KS & ", Code_H, Code_SF, '" & Matn_Sql & "', Bes, Bed, Code_Pr, Code_Hz, BGN,Is_Master" & _
                                  " From K_SSanad" & _
                                  " Where Is_Master = 1 AND Code_KS = " & Me.Code_KS
        End If

        ' Placeholders in the K_Setting description are filled from the form; quotes in the result
        ' are doubled once, in the header insert below.
        V_Sharh = Replace(V_Sharh, "@CODE@", txtNum.Text)
        V_Sharh = Replace(V_Sharh, "@DATE_S@", Z_Date_C.Text)
        V_Sharh = Replace(V_Sharh, "@DATE_V@", Z_Date_S.Text)
        V_Sharh = Replace(V_Sharh, "@DATE_P@", Z_Date1.Text)
        V_Sharh = Replace(V_Sharh, "@MATN@", txt_Matn.Text)
        V_Sharh = Replace(V_Sharh, "@BABAT@", txtBabat.Text)
        V_Sharh &= " "

        ' Date_KS and Date_KV both take the posting date, Code_K_Noe records the kind, and
        ' Code_GKS holds the check's previous voucher, Me.Code_KS.
        Sql = "INSERT INTO K_Sanad (Code_KS," & TableName & ",Date_KS,Date_KV,Sharh_KS,Code_User,BGN,Code_K_Noe,ID_Sys,Code_GKS,Code_Shobe) "
        Sql &= " VALUES( "
        Sql &= Code_KS
        Sql &= ", " & TableCode & " "
        Sql &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
        Sql &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
        Sql &= ",'" & Replace(V_Sharh, "'", "''") & "' "
        Sql &= ", " & RALVELIN_User.z_User.Code_User & " "
        Sql &= ", " & 1 & " "
        Sql &= ", " & cNoe_Vosol & " "
        Sql &= ", " & ID_SYS & " "
        Sql &= ", " & Me.Code_KS

        ' A zero branch is stored as Null rather than 0.
        Sql &= ", " & IIf(Val(Code_Shobe_Check) = 0, "Null", Code_Shobe_Check)
        Sql &= ")"


        Dim Sql_Sanad As String
        ' The check row takes the new kind and points at the new voucher, using the same below-100
        ' split as L_Data to choose the table.
        If cNoe_Vosol < 100 Then
            Sql_Sanad = " Update K_Check_S Set "
            Sql_Sanad &= " Code_K_Noe = " & cNoe_Vosol
            Sql_Sanad &= " ,Code_KS =  " & Code_KS
            Sql_Sanad &= " Where Code_Check = " & TableCode
        Else
            Sql_Sanad = " Update K_V_Check Set "
            Sql_Sanad &= " Code_K_Noe = " & cNoe_Vosol
            Sql_Sanad &= " ,Code_KS =  " & Code_KS
            Sql_Sanad &= " Where Code_VC = " & TableCode
        End If
        ' This delete precedes both inserts in the array, so the new voucher ends up with only the
        ' lines built here.
        Dim Sql_V_Sanad As String = " Delete From K_SSanad Where Code_KS= " & Code_KS

        ' Order is header, check update, delete, Bes insert, Bed insert; the inserts read
        ' Me.Code_KS and Code_FKS fixed in their text, so updating the check first does not change
        ' what they copy. On failure the function returns False with no SMS or log.
        If Not K_Sanad_Save_Trans(Me, Code_KS, Z_Date1.Text, New String() {Sql, Sql_Sanad, Sql_V_Sanad, Sql_S_Sanad_Bes, Sql_S_Sanad_Bed}, Code_Shobe_Check) Then Exit Function

        ' c_Pass, V_Vosol and V_Hesab_Vosol leave SMS unset, so they send no message.
        If SMS <> Nothing Then Call Mdl_K_SMS(Me, SMS, Code_KS, TableCode, Z_Date_S.Text)
        RALVELIN_Public.User_Log(RALVELIN.Public.User.ZS_User_Log.l_Edit, TableCode, Me.Text)

        ' The key and table name are cleared before DialogResult Yes, which closes a modally shown
        ' form.
        TableCode = 0
        TableName = Nothing
        DGW.ClearSelection()
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' Runtime errors land here; the function then returns False.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

End Class
