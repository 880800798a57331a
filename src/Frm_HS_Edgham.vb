''' <summary>
''' Merges several vouchers from HS_Sanad into one target voucher. The user picks a voucher in the
''' Z_SH1 lookup, and CmdSSave loads its header with summed debit and credit into the DGW grid,
''' after the Mdls_Sanad level and Daem checks. Mande recomputes the totals and the balance each
''' time the grid changes. CmdSave validates the target code, description, date, balance and branch,
''' then S_Data writes the target header and moves the other vouchers' lines onto it in one batch.
''' Descriptions collected in Mdls_Sanad.HS_Sharh_Sanad feed the description autocomplete and the
''' '+' shortcut.
''' </summary>
Public Class Frm_HS_Edgham
    Public TableCode As Long
    Public TableName As String
    Private Code_Fild As String
    Private Noe_form As Z_SH.Ze_Noe_Main
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
        ' The branch lookup is loaded first, and then the voucher lookup's SQL is limited by the
        ' branch filter for HS_Sanad, so only vouchers the filter allows can be picked.
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
        Z_SH1.Z_SQL = MDLs_Shobe.SMA_Shobe_Filter("HS_Sanad", False)
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ESH_User.Mdl_Lelvel_Local(Me.ComboBox2, False)
        ' Index 2 selects zn_Hs_Ghatie in S_Data, which is the type that CmdSave requires to be
        ' balanced.
        Me.ComboBox1.SelectedIndex = 2
        Me.ComboBox2.SelectedIndex = 0
        SMA()
        ' Proposes the target voucher code from E_Data.Max_Data over HS_Sanad.Code_S.
        Me.txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
        Me.Z_Date1.Text = MeDate
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub

    Public Sub SMA()
        With DGW
            .Columns.Add("C0", "رديف")
            .Columns.Add("C1", "سند")
            .Columns.Add("C2", "تاريخ")
            .Columns.Add("C3", "شرح")
            .Columns.Add("C4", "بدهكار")
            .Columns.Add("C5", "بستانكار")
            .Columns.Add("C6", "نوع سند")
            .Columns.Add("C7", "منبع")
            .Columns(0).Width = 40
            .Columns(1).Width = 50
            .Columns(2).Width = 95
            .Columns(3).Width = 300
            .Columns(4).Width = 100
            .Columns(5).Width = 100
            .Columns(6).Width = 100
            .Columns(7).Width = 75

            .Columns(4).DefaultCellStyle.Format = "###,###,###,###,###"
            .Columns(5).DefaultCellStyle.Format = "###,###,###,###,###"
        End With
    End Sub


    Private Sub Z_SH1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
        MouseKeybord.Focus_(CmdSSave)
    End Sub

    ''' <summary>
    ''' Pressing Enter moves focus along code, date, description, type, level and then the save
    ''' button. Other keys pass through untouched.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSharh.KeyPress, txtCode.KeyPress, Z_Date1.Z_KeyLost, ComboBox1.KeyPress, ComboBox2.KeyPress
        ' A '+' typed into an empty description is swallowed and replaced by the most recent
        ' description added to HS_Sharh_Sanad, if there is one.
        If sender Is txtSharh AndAlso Me.txtSharh.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If HS_Sharh_Sanad.Count > 0 Then
                Me.txtSharh.Text = HS_Sharh_Sanad(HS_Sharh_Sanad.Count - 1)
            End If
        End If
        If e.KeyChar <> ChrW(13) Then
            Exit Sub
        Else
            Select Case sender.Name
                Case Me.txtCode.Name
                    ' Focus only moves on when a positive code has been entered.
                    If Val(Me.txtCode.Text) > 0 Then
                        Me.Z_Date1.Focus()
                    End If
                Case Me.Z_Date1.Name
                    Me.txtSharh.Focus()
                Case Me.txtSharh.Name
                    ' An empty description keeps focus here, so it cannot be skipped with Enter.
                    If Me.txtSharh.Text = Nothing Then
                        Exit Sub
                    End If
                    Me.ComboBox1.Focus()
                Case Me.ComboBox1.Name
                    Me.ComboBox2.Focus()
                Case Me.ComboBox2.Name
                    Me.CmdSave.Focus()
            End Select
        End If
    End Sub
    Public Sub CmdsNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSSave.Click
        ' Nothing is picked in the lookup, or the voucher is already in the grid, so duplicates
        ' are never added.
        If Me.Z_SH1.z_ID = 0 Then
            Exit Sub
        End If

        For I As Integer = 0 To Me.DGW.Rows.Count - 1
            If Me.Z_SH1.z_ID = Val(Me.DGW.Rows(I).Cells(1).Value) Then
                Exit Sub
            End If
        Next
        Dim Ds As New DataSet
        ' Returns one row per voucher: header fields plus SUM of Bed and Bes over its HS_SSanad
        ' lines. Because of the inner join, a voucher without lines returns no row and is ignored
        ' below.
        If Not E_Data.Open_Data(Me, Ds, "SELECT S.Code_S, S.Date_S, S.Sharh_S, Level_U,BGM, SUM(SS.Bed) AS Bed, SUM(SS.Bes) AS Bes, dbo.HS_Noe_Sanad(S.BGM) as Noe_Sanad, dbo.HS_Noe_Send(S.Source) as Noe_Send, dbo.HS_Noe_Level(S.Level_U) as Noe_Level FROM dbo.HS_Sanad AS S INNER JOIN dbo.HS_SSanad AS SS ON S.Code_S = SS.Code_S GROUP BY S.Code_S, S.Date_S, S.Sharh_S, S.BGM, S.Source, S.Level_U Having S.Code_S = " & Me.Z_SH1.z_ID, Nothing, "DB") Then
            Exit Sub
        End If
        If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
        '----------------------------------LEVEL
        If Mdls_Sanad.Mdl_Sanad_Level(Me, Ds.Tables(0).Rows(0).Item("Code_S").ToString) = True Then Exit Sub
        '--- Sanad Daem
        If Mdls_Sanad.Mdl_Sanad_Daem(Me, Ds.Tables(0).Rows(0).Item("Code_S").ToString, Ds.Tables(0).Rows(0).Item("BGM").ToString, True, False) Then Exit Sub
        '-------------------------------------------------
        Mdls_Sanad.HS_Sharh_Sanad.Add(Ds.Tables(0).Rows(0).Item("Sharh_S"))
        ' The description is stored in the shared list so that later '+' presses and autocomplete
        ' can offer it.
        Me.txtSharh.AutoCompleteCustomSource = Mdls_Sanad.HS_Sharh_Sanad
        With Me.DGW
            .Rows.Add()
            ' Set after Rows.Add, so the first row gets 1, the second 2, and so on. CmdSDelete
            ' keeps this same numbering.
            .Rows(.Rows.Count - 1).Cells(0).Value = Me.DGW.Rows.Count
            .Rows(.Rows.Count - 1).Cells(1).Value = Ds.Tables(0).Rows(0).Item("Code_S")
            .Rows(.Rows.Count - 1).Cells(2).Value = Ds.Tables(0).Rows(0).Item("Date_S")
            .Rows(.Rows.Count - 1).Cells(3).Value = Ds.Tables(0).Rows(0).Item("Sharh_S")
            .Rows(.Rows.Count - 1).Cells(4).Value = Ds.Tables(0).Rows(0).Item("Bed")
            .Rows(.Rows.Count - 1).Cells(5).Value = Ds.Tables(0).Rows(0).Item("Bes")
            .Rows(.Rows.Count - 1).Cells(6).Value = Ds.Tables(0).Rows(0).Item("Noe_Sanad")
            .Rows(.Rows.Count - 1).Cells(7).Value = Ds.Tables(0).Rows(0).Item("Noe_Send")
        End With

        ' Totals are refreshed, and the lookup is cleared and refocused so the next voucher can be
        ' picked at once.
        Mande()
        Me.Z_SH1.Clear()
        Me.Z_SH1.Focus()
    End Sub

    ''' <summary>
    ''' Sums columns 4 and 5 of every row into TxtBed and TxtBes and shows their absolute
    ''' difference. Example: rows (100 debit) and (40 credit) give 100, 40 and a balance of 60 in
    ''' TxtBed's colour. A zero difference takes TxtBes's colour.
    ''' </summary>
    Private Sub Mande()
        Me.TxtBed.Clear()
        Me.TxtBes.Clear()
        Me.txtMande.Clear()
        For i As Integer = 0 To Me.DGW.Rows.Count - 1
            Me.TxtBed.z_Price += MDL_Price_Format_Val(Me.DGW.Rows(i).Cells(4).Value)
            Me.TxtBes.z_Price += MDL_Price_Format_Val(Me.DGW.Rows(i).Cells(5).Value)
        Next
        Me.txtMande.z_Price = Math.Abs(Me.TxtBed.z_Price - Me.TxtBes.z_Price)
        If Me.TxtBed.z_Price - Me.TxtBes.z_Price > 0 Then
            Me.txtMande.ForeColor = Me.TxtBed.ForeColor
        Else
            Me.txtMande.ForeColor = Me.TxtBes.ForeColor
        End If
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then
            Exit Sub
        End If
        ' A merge needs at least two vouchers in the grid.
        If Me.DGW.Rows.Count < 2 Then
            Exit Sub
        End If
        If Not Me.txtCode.Check_Validate(Nothing) Then
            Exit Sub
        End If
        If Not Me.txtSharh.Check_Validate(Nothing) Then
            Exit Sub
        End If
        If Mdl_Sanad_Date(Me.Z_Date1.Text) = False Then
            Exit Sub
        End If

        ' Only type index 2 must balance. With debit 100 and credit 60 it stops with an error,
        ' while indexes 0 and 1 may be saved unbalanced.
        If Me.ComboBox1.SelectedIndex > 1 And Me.TxtBed.z_Price <> Me.TxtBes.z_Price Then
            E_Error.MDL_MsgBox("سند شما تراز نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.vbCritical, Me.Text, ESH.Error.ESH_Error.Noe_Button.vbOKOnly)
            Exit Sub
        End If

        If Not Me.Z_SH_Shobe.Check_Validate() Then Exit Sub

        ' S_Data returns True only when the whole batch ran. Only then is an Edit entry logged and
        ' the dialog closed with Yes.
        If Me.S_Data Then
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Edit, Me.txtCode.Text, Me.Text)
            E_Error.MDL_MsgBox("ادغام اسناد با موفقيت انجام شد", ESH.Error.ESH_Error.Noe_Msgbox.vbNormal, "", ESH.Error.ESH_Error.Noe_Button.vbOKOnly)
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Public Function S_Data() As Boolean
        Dim Query As String = ""
        Dim Query_SSanad As String = ""
        Dim Query_Sanad As String = ""
        Dim NoeS As Mdls_Sanad.Zen_Noe_Sanad_BGN
        Select Case Me.ComboBox1.SelectedIndex
            Case 0 : NoeS = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1 : NoeS = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2 : NoeS = Mdls_Sanad.Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select
        Dim Code_S As Long
        Dim Str_Or As String = Nothing
        ' Splits the grid into the target and the rest. Example: grid 5, 7, 9 with target 7 gives
        ' Code_S = 7 and Str_Or " Or Code_S =5 Or Code_S =9".
        For I As Integer = 0 To Me.DGW.Rows.Count - 1
            If Me.DGW.Rows(I).Cells(1).Value = Val(Me.txtCode.Text) Then
                Code_S = Val(Me.txtCode.Text)
            Else
                Str_Or &= " Or Code_S =" & Me.DGW.Rows(I).Cells(1).Value
            End If
        Next
        ' The target is not in the grid. If that code already exists in HS_Sanad, the merge stops;
        ' otherwise a new header with that code is inserted below.
        If Code_S = 0 Then
            If E_Data.Find_Data(Me, "Select Code_S From HS_Sanad Where Code_S= " & Val(Me.txtCode.Text)) <> Nothing Then
                E_Error.MDL_MsgBox("شماره سند انتخاب شده در ليست ادغام نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.vbInformation, "", ESH.Error.ESH_Error.Noe_Button.vbOKOnly)
                Exit Function
            End If
        End If

        If Code_S = 0 Then
            Query = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys,Code_Shobe) "
            Query &= " VALUES( "
            Query &= "  " & Val(Me.txtCode.Text) & " "
            ' Single quotes are doubled so the text stays inside the SQL string literal.
            Query &= ",'" & Replace(Me.Z_Date1.Text, "'", "''") & "' "
            Query &= ",'" & Replace(Me.txtSharh.Text, "'", "''") & "' "
            Query &= ", " & ESH_User.z_User.Code_User & " "
            Query &= ", " & 1 & " "
            Query &= ", " & NoeS & " "
            Query &= ", " & 90 & " "
            ' The stored level is the user's level plus the index chosen in ComboBox2.
            Query &= ", " & ESH_User.z_User.Level_User + Me.ComboBox2.SelectedIndex & " "
            Query &= ", " & ID_SYS & " "
            Query &= ", " & Me.Z_SH_Shobe.Null_String
            Query &= ")"
        Else
            ' The existing target header is overwritten with the form's values, and Date_Update is
            ' stamped by the server.
            Query = "Update HS_Sanad Set "
            Query &= " Code_S= " & Val(Me.txtCode.Text) & " "
            Query &= ",Date_S= '" & Replace(Me.Z_Date1.Text, "'", "''") & "' "
            Query &= ",Sharh_S= '" & Replace(Me.txtSharh.Text, "'", "''") & "' "
            Query &= ",Code_User= " & ESH_User.z_User.Code_User & " "
            Query &= ",BGN= " & 1 & " "
            Query &= ",BGM= " & NoeS & " "
            Query &= ",Source= " & 90 & " "
            Query &= ",Level_U= " & ESH_User.z_User.Level_User + Me.ComboBox2.SelectedIndex & " "
            Query &= ",ID_SYS= " & ID_SYS & " "
            Query &= ",Date_Update=Getdate() "
            Query &= ",Code_Shobe = " & Me.Z_SH_Shobe.Null_String
            Query &= " Where Code_S = " & Code_S
        End If

        ' The leading "Code_S = -1" lets Str_Or append its Or terms. With the example above, lines
        ' of 5 and 9 move to 7 and headers 5 and 9 are deleted. If every row is the target, Str_Or
        ' is empty and only -1 matches.
        Query_SSanad = "Update HS_SSanad Set Code_S =" & Val(Me.txtCode.Text) & " Where Code_S = -1 " & Str_Or
        Query_Sanad = "Delete From HS_Sanad Where Code_S = -1 " & Str_Or

        ' All three statements go in one command in this order, so the target header exists before
        ' lines move to it, and old headers are removed only after their lines have moved. On
        ' failure the function falls through and returns False.
        If Not E_Data.Sql_Command(Me, Query & Chr(13) & Chr(10) & Query_SSanad & Chr(13) & Chr(10) & Query_Sanad, True, "", Nothing) Then
            Exit Function
        Else
            Return True
        End If
    End Function

    Private Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If Me.DGW.CurrentRow Is Nothing OrElse Me.DGW.CurrentRow.Index = -1 Then
            Exit Sub
        End If
        ' After removing the selected voucher, rows are renumbered from 1 and the totals
        ' recomputed, so the grid matches what CmdSave will check.
        Me.DGW.Rows.RemoveAt(Me.DGW.CurrentRow.Index)
        For I As Integer = 0 To Me.DGW.Rows.Count - 1
            Me.DGW.Rows(I).Cells(0).Value = I + 1
        Next
        Mande()
    End Sub


End Class
