''' <summary>
''' A dialog that adds or edits one entry row in the table named by Name_TMP_Data, working alongside
''' the parent form held in Meform. When IsNew is False on load, L_Data fills the inputs from the
''' row whose ID_SS equals ID_SS_Tmp, and may hide the save button for that row. Saving validates
''' the inputs, then S_Data builds an INSERT or an UPDATE, clears the form through Empty and calls
''' Meform.SMA. The caller sets IsNew, IsMid, isMid_Row, ID_SS_Tmp and Name_TMP_Data before the form
''' loads, and Empty resets all of them except the table name after each successful save.
''' </summary>
Public Class Frm_HS_Sabt_New

    Public TableCode As Long
    Public isSave As Boolean
    ''' <summary>
    ''' When True with IsNew, the new row goes in at isMid_Row and the rows from that position down
    ''' are pushed one place lower.
    ''' </summary>
    Public IsMid As Boolean = False
    ''' <summary>
    ''' Chooses insert or update in S_Data, and whether Frm_Load calls L_Data.
    ''' </summary>
    Public IsNew As Boolean = True
    ''' <summary>
    ''' Table name that is concatenated as is into every SQL statement this form runs.
    ''' </summary>
    Public Name_TMP_Data As String
    Public RowNnm As Long
    ''' <summary>
    ''' Key used to load and update a row; on insert it is written into the ID_SSP column.
    ''' </summary>
    Public ID_SS_Tmp As Long
    Public isMid_Row As Long
    ''' <summary>
    ''' Late bound, so it must expose DGW.Rowcount and SMA, which S_Data calls.
    ''' </summary>
    Public Meform

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        MyBase.New()
        Call Me.InitializeComponent()
        Z_Date1.Reset()
        ' Val returns 0 for an empty or non-numeric result, so the barge group stays hidden unless
        ' the setting is a non-zero number.
        If Val(E_Data.Find_Data(Me, "Select IS_Barge From HS_Setting")) = 0 Then
            GRP_Barge.Visible = False
            Me.Height = 445
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSharh.AutoCompleteCustomSource = HS_Sharh_Sabt
        Select Case IsNew
            Case False
                L_Data()
        End Select
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' CmdSave_Click is Public, so this stops direct calls from saving a row whose button
        ' L_Data hid.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        '''''''''''''Check Null''''''''''''''''
        If Z_Hesab1.Text = Nothing Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "") : Exit Sub
        End If
        If Z_Sarfasl1.IS_Sarfasl_Ejbar(True) = False Then Exit Sub
        ' Price_TextChanged keeps at most one side above zero, so a zero sum means no amount was
        ' entered; Bed 500 with Bes 0 gives 500 and passes.
        If Price_Bed.z_Price + Price_Bes.z_Price = 0 Then
            E_Error.EmptyError(Price_Bed, "مبلغ ", "") : Exit Sub
        End If
        If txtSharh.Text = Nothing Then
            E_Error.EmptyError(txtSharh, "شرح ثبت ", "") : Exit Sub
        End If
        ''''''''''''''Save Data''''''''''''''''
        S_Data()
    End Sub

    Private Sub Price_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Price_Bes.Z_Change, Price_Bed.Z_Change
        Select Case sender.name
            Case Price_Bed.Name
                ' A positive debit clears the credit and the reverse, so a row never holds both;
                ' Label1 then shows the z_Horof text of the side that changed.
                If Price_Bed.z_Price > 0 Then
                    Price_Bes.Clear()
                End If
                Label1.Text = Price_Bed.z_Horof
            Case Price_Bes.Name
                If Price_Bes.z_Price > 0 Then
                    Price_Bed.Clear()
                End If
                Label1.Text = Price_Bes.z_Horof
        End Select
    End Sub

    Private Sub TextBox_Press(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Hesab1.Z_KeyLost, Z_Sarfasl1.Z_KeyLost, Z_Project.Z_KeyLost, Z_Hazine.Z_KeyLost, Price_Bes.Z_KeyLost, Price_Bed.Z_KeyLost, txtSharh.KeyPress
        ' Typing + into an empty description fills in the last saved description, and Handled
        ' keeps the + out of the text.
        If sender.Name = txtSharh.Name And txtSharh.Text = "" And CStr(e.KeyChar) = "+" Then
            e.Handled = True
            If HS_Sharh_Sabt.Count > 0 Then
                txtSharh.Text = HS_Sharh_Sabt.Item(HS_Sharh_Sabt.Count - 1)
            End If
        End If
        ' Enter moves focus along the entry order; txtSharh falls to Case Else here, but its KeyUp
        ' handler runs afterwards and can send focus on to the project or cost field.
        If e.KeyChar = ChrW(Windows.Forms.Keys.Enter) Then
            Select Case sender.Name()
                Case Z_Hesab1.Name
                    Z_Sarfasl1.Focus()
                Case Z_Sarfasl1.Name
                    Price_Bed.Focus()
                Case Price_Bed.Name
                    Price_Bes.Focus()
                Case Price_Bes.Name
                    txtSharh.Focus()
                Case Z_Project.Name
                    If MDL_IS_Hazineh(Me) Then
                        Z_Hazine.Focus()
                    Else
                        CmdSave.Focus()
                    End If
                Case Z_Hazine.Name
                    ' The code, date and serial fields are only reachable when the barge group is
                    ' shown.
                    If GRP_Barge.Visible Then
                        txtCode.Focus()
                    Else
                        CmdSave.Focus()
                    End If
                Case Else
                    CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub L_Data()
        On Error GoTo L0
        Dim DT As New DataSet
        Dim DR As DataTable
        ' Open_Data returning False leaves the form empty and still in edit mode.
        If E_Data.Open_Data(Me, DT, "Select * From " & Me.Name_TMP_Data & " Where ID_SS =" & Me.ID_SS_Tmp, Nothing, "DB") = False Then
            Exit Sub
        End If
        DR = DT.Tables("DB")
        If DR.Rows.Count = 0 Then Exit Sub

        Me.IsNew = False
        '''''''''''''Load \ Setting''''''''''''''''
        Z_Hesab1.z_ID = DR.Rows(0).Item("Code_H").ToString
        ' Nullable columns go through Null_Load, while Code_H and Sharh are read with ToString.
        Z_Sarfasl1.z_ID = ESH_Public.Null_Load(DR.Rows(0).Item("Code_SF"))
        Z_Project.z_ID = ESH_Public.Null_Load(DR.Rows(0).Item("Code_Pr"))
        Z_Hazine.z_ID = ESH_Public.Null_Load(DR.Rows(0).Item("Code_Hz"))
        Price_Bed.z_Price = DR.Rows(0).Item("Bed")
        Price_Bes.z_Price = DR.Rows(0).Item("Bes")
        txtSharh.Text = DR.Rows(0).Item("Sharh").ToString
        txtCode.Text = ESH_Public.Null_Load(DR.Rows(0).Item("Code_ZHS"))
        Z_Date1.Text = ESH_Public.Null_Load(DR.Rows(0).Item("Date_ZHS"))
        txtSN.Text = ESH_Public.Null_Load(DR.Rows(0).Item("SN_ZHS"))
        '''''''''''''''''''''''''''''''''''''''''''

        '''''''''''''Check Ejbar Sanad''''''''''''''''
        If Mdl_Sabt_Edit(CInt(DR.Rows(0).Item("Source").ToString), False) = True Then
            ' Hiding the button also blocks saving, because CmdSave_Click exits when it is
            ' invisible.
            CmdSave.Visible = False
        '''''''''''''Check Ejbar Machine''''''''''''''
        ElseIf Mdl_IS_Sabt_Mach(ESH_Public.Null_Load(DR.Rows(0).Item("ID_Mach")), False) = True Then
            CmdSave.Visible = False
        End If
        '''''''''''''''''''''''''''''''''''''''''''''
        DR = Nothing
        ' Stops execution from running on into the error handler below.
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        '''''''''''''Check Null''''''''''''''''
        If Z_Hesab1.Text = Nothing Then Exit Function
        '''''''''''''Save Data''''''''''''''''
        Dim SQL As String = ""
        Dim m_IS_Row As Boolean
        ' New rows and mid inserts both use INSERT; only IsMid also shifts existing rows first.
        If IsNew = True Or IsMid = True Then
            If IsMid = True Then
                ' With isMid_Row = 3, rows numbered 3, 4 and 5 become 4, 5 and 6, leaving 3 free
                ' for the new row.
                SQL = "Update " & Me.Name_TMP_Data & " Set ROWNUMBER = ROWNUMBER + 1 Where ROWNUMBER >= " & Me.isMid_Row
                E_Data.Sql_Command(Me, SQL, True, "", Nothing)
            Else
                ' Appends after the parent grid's rows: a grid with 7 rows gives ROWNUMBER 8.
                Me.isMid_Row = Me.Meform.DGW.Rowcount + 1
            End If

            SQL = "INSERT INTO " & Me.Name_TMP_Data & " (ROWNUMBER,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,Source,ID_Sys,ID_SSP,Code_ZHS,Date_ZHS,SN_ZHS) "
            SQL = SQL & " VALUES( "
            SQL = SQL & " " & isMid_Row
            SQL = SQL & ",'" & Replace(Z_Hesab1.z_ID, "'", "''") & "' "
            ' A Sarfasl code of zero or non-numeric text is stored as null, not 0.
            SQL = SQL & IIf(Val(Z_Sarfasl1.z_ID) = 0, ",null ", ", " & Z_Sarfasl1.z_ID & " ")
            SQL = SQL & ", '" & Replace(txtSharh.Text, "'", "''") & "' "
            SQL = SQL & ", " & Me.Price_Bed.z_Price & " "
            SQL = SQL & ", " & Me.Price_Bes.z_Price & " "
            SQL = SQL & "," & ESH_Public.Null_Save(Val(Z_Project.z_ID))
            SQL = SQL & "," & ESH_Public.Null_Save(Val(Z_Hazine.z_ID))
            ' Source is written as 90 here and again in the update branch.
            SQL = SQL & ", " & 90 & " "
            SQL = SQL & ", " & MdlsLock.ID_SYS & " "
            SQL = SQL & ", " & Me.ID_SS_Tmp & " "
            ' Z_Val goes in unquoted, while the date and serial are quoted with single quotes
            ' doubled.
            SQL = SQL & ", " & txtCode.Z_Val
            SQL = SQL & ", '" & Replace(Me.Z_Date1.Text, "'", "''") & "'"
            SQL = SQL & ", '" & Replace(Me.txtSN.Text, "'", "''") & "'"
            SQL = SQL & ")"
        ElseIf IsNew = False Then 'Update
            ' Updates the row matched by ID_SS_Tmp and keeps its ROWNUMBER unchanged.
            SQL = "Update " & Me.Name_TMP_Data & " Set "
            SQL = SQL & " Code_H = '" & Replace(Z_Hesab1.z_ID, "'", "''") & "' "
            If Val(Z_Sarfasl1.z_ID) > 0 Then
                SQL = SQL & ", Code_SF = " & Z_Sarfasl1.z_ID & " "
            Else
                SQL = SQL & ", Code_SF = Null "
            End If
            SQL = SQL & ", Sharh = '" & Replace(txtSharh.Text, "'", "''") & "' "
            SQL = SQL & ", bed = " & Me.Price_Bed.z_Price & " "
            SQL = SQL & ", bes = " & Me.Price_Bes.z_Price & " "
            If Val(Z_Project.z_ID) > 0 Then
                SQL = SQL & ", Code_Pr = " & Val(Z_Project.z_ID) & " "
            Else
                SQL = SQL & ", Code_Pr = Null "
            End If
            If Val(Z_Hazine.z_ID) > 0 Then
                SQL = SQL & ", Code_Hz = " & Val(Z_Hazine.z_ID) & " "
            Else
                SQL = SQL & ", Code_Hz = Null "
            End If
            SQL = SQL & ", Source = " & 90
            ' The update also sets ID_SH, Code_FA and Code_KS to Null, columns the insert never
            ' writes.
            SQL = SQL & ", ID_SH = Null"
            SQL = SQL & ", Code_FA = Null"
            SQL = SQL & ", Code_KS = Null"
            SQL = SQL & ", Code_ZHS = " & txtCode.Z_Val
            SQL = SQL & ", Date_ZHS = '" & Replace(Z_Date1.Text, "'", "''") & "'"
            SQL = SQL & ", SN_ZHS = '" & Replace(txtSN.Text, "'", "''") & "'"

            SQL = SQL & " Where ID_SS =" & Me.ID_SS_Tmp
        End If
        ' Only a successful command records the description for autocomplete and + recall, resets
        ' the form, refreshes the parent and returns focus to the account field for the next row.
        If E_Data.Sql_Command(Me, SQL, True, "", Nothing) = True Then
            HS_Sharh_Sabt.Add(txtSharh.Text)
            txtSharh.AutoCompleteCustomSource = HS_Sharh_Sabt
            Call Empty()
            Me.Meform.SMA()
            Me.Z_Hesab1.Focus()
        End If
    End Function

    ''' <summary>
    ''' Z_Date1 is not cleared, so the date carries over to the next entry. The mode flags return to
    ''' new-row append.
    ''' </summary>
    Private Sub Empty()
        Z_Hesab1.Clear()
        Z_Sarfasl1.Clear()
        Z_Project.Clear()
        Z_Hazine.Clear()
        txtSharh.Clear()
        Price_Bed.Clear()
        Price_Bes.Clear()
        txtCode.Clear()
        txtSN.Clear()
        ID_SS_Tmp = 0
        IsNew = True
        IsMid = False
        isMid_Row = 0
    End Sub

    Private Sub txtSharh_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSharh.KeyUp
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter on an empty description leaves focus where it is.
            If txtSharh.Text = "" Then Exit Sub
            If MDL_IS_Project(Me) Then
                Z_Project.Focus()
            ElseIf MDL_IS_Hazineh(Me) Then
                Z_Hazine.Focus()
            Else
                CmdSave.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a ledger view for the account, the Sarfasl or both, and does nothing when a needed
    ''' code is zero or non-numeric.
    ''' </summary>
    Private Sub CmdHesab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdHesab.Click, cmd_HS.Click, cmd_S.Click
        Dim H As String = Z_Hesab1.z_ID
        Dim SF As String = Z_Sarfasl1.z_ID

        Select Case sender.name
            Case CmdHesab.Name
                If Val(H) = 0 Then Exit Sub
                ' The account code is quoted as text with quotes doubled, while Code_SF in the
                ' other branches is appended unquoted.
                MDL_HS_G_Daftar(Me, " AND HS_SSanad.Code_H = '" & Replace(H, "'", "''") & "'", Zen_Noe_HSG.zn_HSG_Daftar_H, "دفتر حساب " & MDL_H_Name_Hesab(H), H, SF, 0, 0, Nothing, 0, 0, Nothing, Nothing, "", False, False, True, False, False)
            Case cmd_S.Name
                If Val(SF) = 0 Then Exit Sub
                MDL_HS_G_Daftar(Me, "AND Code_SF =" & SF, Zen_Noe_HSG.zn_HSG_Daftar_SF, "دفتر سرفصل " & MDL_H_Name_Sarfasl(SF), "", SF, 0, 0, Nothing, 0, 0, Nothing, Nothing, "", False, False, True, False, False)
            Case cmd_HS.Name
                If Val(H) = 0 Then Exit Sub
                If Val(SF) = 0 Then Exit Sub
                MDL_HS_G_Daftar(Me, " AND HS_SSanad.Code_H = '" & Replace(H, "'", "''") & "' AND Code_SF =" & SF, Zen_Noe_HSG.zn_HSG_Daftar_HS, "دفتر حساب و سرفصل " & MDL_H_Name_Hesab(H, SF), H, SF, 0, 0, Nothing, 0, 0, Nothing, Nothing, "", False, False, True, False, False)
        End Select
    End Sub
End Class
