''' <summary>
''' Edits one HS_Tankhah header record and its detail lines in HS_Tankhah_Dtl. On load, an existing
''' header is read when TableCode is positive; otherwise the next free code is proposed. SMA then
''' creates a temporary table, copies any existing detail lines into it, and binds the MSH grid to
''' it for adding, editing and deleting. Date cells are edited through the hosted Z_Date2 control.
''' Saving runs in one transaction in which S_Data writes the header, replaces the detail lines with
''' the grid rows and empties the temporary table.
''' </summary>
Public Class Frm_HS_Tankhah
    '///////////////////////////////////////////////////////////////
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only by L_Data when the header row is found, and read by S_Data to choose between Update
    ''' and Insert.
    ''' </summary>
    Dim EditMode As Boolean = False '//editmode=True:Edit data False:New data
    ''' <summary>
    ''' SMA creates this table and the grid reads from it. S_Data empties it after the detail lines
    ''' are written.
    ''' </summary>
    Dim xTmp_ST As String = Mdls_Sarresid.Mdl_TMP_Name("Tankhah", True)     'tmptable name
    '///////////////////////////////////////////////////////////////
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    '///////////////////////////////////////////////////////////////
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Z_Date1 holds the header date. Z_Date2 supplies the default date for new grid rows and
        ' serves as the grid's date editor.
        Z_Date1.Text = MeDate
        Z_Date2.Text = MeDate
        If TableCode > 0 Then
            Call L_Data()
        Else
            ' For a new record, the code is proposed by Max_Data over Code_TN.
            txtCode.Text = E_Data.Max_Data(Me, "HS_Tankhah", "Code_TN", 1)
        End If
        Call SMA()
    End Sub
    '///////////////////////////////////////////////////////////////
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress
        ' Keys typed into txtCode pass through MDL_Num_Adad first. Enter then moves focus from
        ' code to name, and from name to the Save button.
        Select Case sender.Name
            Case txtCode.Name
                Call MDL_Num_Adad(e, "")
        End Select
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case txtCode.Name
                txtName.Focus()
            Case txtName.Name
                CmdSave.Focus()
        End Select
    End Sub
    '///////////////////////////////////////////////////////////////
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub SMA()
        ' If the temporary table cannot be created, the method stops and the grid is never
        ' initialised.
        If Not E_Data.Sql_Command(Me, " Create Table " & xTmp_ST & " (Code_HS int Not Null,Date_TND varchar(10) Not Null,Sharh_TND Varchar(200) COLLATE Arabic_CI_AS Not Null,Price_TND int)", True, "", Nothing) Then Exit Sub
        If TableCode > 0 Then
            ' Existing lines are copied so the grid edits a working copy. Code_H is stored as
            ' Code_HS.
            If Not E_Data.Sql_Command(Me, " Insert Into " & xTmp_ST & " (Code_HS,Date_TND,Sharh_TND,Price_TND) Select Code_H,Date_TND,Sharh_TND,Price_TND From HS_Tankhah_Dtl Where Code_TN =" & TableCode, True, "", Nothing) Then Exit Sub
        End If
        ' The column order matters: the rest of the form reads cells by index as 0 account, 1
        ' date, 2 description, 3 amount.
        Dim St As String = "Select Code_HS as [حساب], Date_TND as [تاریخ],Sharh_TND as [شرح],Price_TND as [مبلغ]from " & xTmp_ST
        With MSH
            .xCon = E_Data.Con
            .Initialize(St, True, "", "", "", -1, Nothing, "")
            .Resize_Grid("250,150,450,100", "")
            .Grid.FilterMode = Janus.Windows.GridEX.FilterMode.None
            .Grid.EditMode = Janus.Windows.GridEX.EditMode.EditOff
            .Grid.GroupByBoxVisible = False
            .Grid.RootTable.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            .Grid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
            .Grid.RootTable.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
            .ReadOnlyAll = False
            .Grid.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
            .Grid.NewRowEnterKeyBehavior = Janus.Windows.GridEX.NewRowEnterKeyBehavior.None

            ' Lengths 10 and 200 match varchar(10) and Varchar(200) in the temporary table.
            .Columns(0).MaxLength = 4
            .Columns(1).MaxLength = 10
            .Columns(2).MaxLength = 200
            .Columns(3).MaxLength = 15
            ' Column 0 picks from the value list built below. Column 1 is edited through Z_Date2
            ' via InitCustomEdit and EndCustomEdit.
            .Grid.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.DropDownList
            .Grid.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.CustomEdit
            ' The amount column is formatted and totalled with a Sum aggregate.
            .Format_Number(3, "Titr", Janus.Windows.GridEX.AggregateFunction.Sum, Color.Blue)
            .Grid.MoveFirst()
            .Select()
            .Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
            .Grid.RecordNavigator = True
            .Grid.FocusCellFormatStyle.BackColor = Color.LightGray
            .Grid.SelectedFormatStyle.BackColor = Color.White
            .Grid.SelectedFormatStyle.ForeColor = Color.Black
            .Grid.ColumnSetNavigation = Janus.Windows.GridEX.ColumnSetNavigation.SmartNavigation
            Dim ValueList As New Janus.Windows.GridEX.GridEXValueListItemCollection
            ' Adds six items, 0 to 5, each using the same string as both value and text.
            For I As Integer = 0 To 5
                ValueList.Add("YYYYY" & I, "YYYYY" & I)
            Next
            .Grid.RootTable.Columns(0).EditValueList = ValueList
        End With
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub Z_Date2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Date2.Z_KeyLost
        ' Restores NextCell Enter behaviour after the date editor, in case InitCustomEdit had
        ' switched it.
        MSH.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub MSH_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MSH.AddingRecord
        ' Fills blank cells of a new row so the NOT NULL columns of the temporary table get
        ' values: account 0, the current Z_Date2 date, an empty description and amount 0.
        If RALVELIN_Public.Null_Load(MSH.Grid.CurrentRow.Cells(0).Value) = Nothing Then MSH.Grid.CurrentRow.Cells(0).Value = 0
        If RALVELIN_Public.Null_Load(MSH.Grid.CurrentRow.Cells(1).Value) = Nothing Then MSH.Grid.CurrentRow.Cells(1).Value = Z_Date2.Text
        If RALVELIN_Public.Null_Load(MSH.Grid.CurrentRow.Cells(2).Value) = Nothing Then MSH.Grid.CurrentRow.Cells(2).Value = ""
        If RALVELIN_Public.Null_Load(MSH.Grid.CurrentRow.Cells(3).Value) = Nothing Then MSH.Grid.CurrentRow.Cells(3).Value = 0
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub MSH_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles MSH.EndCustomEdit
        MSH.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        ' The text in Z_Date2 becomes the cell's value.
        e.Value = Z_Date2.Text
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Sub MSH_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles MSH.InitCustomEdit
        ' An existing date is loaded into the editor; a blank cell keeps the last date entered.
        ' Enter behaviour switches while editing, and EndCustomEdit or Z_KeyLost switch it back.
        If RALVELIN_Public.Null_Load(e.Value) <> Nothing Then Z_Date2.Text = e.Value
        MSH.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabDirectionKeys
        e.EditControl = Z_Date2
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Makes calls from code do nothing while the button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' Val gives 0 for empty or non-numeric text, so both are rejected.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
            Exit Sub
        End If
        ' With no grid rows the method returns silently without starting a transaction.
        If MSH.RowCount = 0 Then Exit Sub
        ' The header, the deletion of the old lines and the new lines are saved together or not at
        ' all. Setting DialogResult closes the form when it is shown modally.
        If Not E_Data.Begin_Transaction("TN" & ID_SYS_TMP) Then Exit Sub
        If S_Data() Then
            E_Data.Commit_Transaction("TN" & ID_SYS_TMP)
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            E_Data.RollBack_Transaction(Me, "TN" & ID_SYS_TMP)
        End If
    End Sub
    '////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Sub L_Data()
        On Error GoTo ErrorHandler
        Dim ds As New DataSet()
        ' Results land in table "DB". If no row matches, EditMode stays False and a later save
        ' inserts.
        If Not E_Data.Open_Data(Me, ds, "Select * from HS_Tankhah Where Code_TN = " & TableCode, , "DB") Then Exit Sub
        Dim dt As DataTable = ds.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Fields are read by position: 0 code, 1 date, 2 description.
        txtCode.Text = dt.Rows(0).Item(0).ToString
        Z_Date1.Text = dt.Rows(0).Item(1).ToString
        txtName.Text = dt.Rows(0).Item(2).ToString
        dt = Nothing
        Exit Sub
ErrorHandler:
        ' Any runtime error is reported with the method name and form title as context.
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function S_Data() As Boolean
        Dim St As String = ""
        If EditMode Then
            St = " Update HS_Tankhah Set "
            ' Code_TN is rewritten from the textbox, so the key can change. The Where clause still
            ' uses the loaded TableCode.
            St &= "Code_TN = " & Val(txtCode.Text)
            St &= ",Date_TN = '" & Sql_Text(Z_Date1.Text) & "'"
            St &= ",Sharh_TN = '" & Replace(txtName.Text.Trim, "'", "''") & "'"
            St &= ",Code_User = " & RALVELIN_User.z_User.Code_User
            St &= ",BGN = 1"
            St &= ",Date_Update = Getdate()"
            St &= " Where Code_TN =" & TableCode
        Else
            ' Having no column list, the Insert depends on the table's column order: code, date,
            ' description, user, GetDate(), 1.
            St = "Insert into HS_Tankhah values(" & Val(txtCode.Text) & ",'" & Sql_Text(Z_Date1.Text) & "','" & Replace(txtName.Text.Trim, "'", "''") & "'," & RALVELIN_User.z_User.Code_User
            St &= ",GetDate(),1)"
        End If
        ' Each failing command returns False, which makes CmdSave_Click roll back.
        If Not E_Data.Sql_Command(Me, St, True, "", Nothing) Then Return False
        If Not E_Data.Sql_Command(Me, " Delete From HS_Tankhah_Dtl Where Code_TN = " & TableCode, True, "", Nothing) Then Return False
        Dim Stinsert As String = ""
        ' New detail lines are keyed by the code in the textbox, not by TableCode.
        Dim X_Tankhah As Long = Val(txtCode.Text)
        ' The loop runs to RowCount - 2. For example, with RowCount 3 only rows 0 and 1 are
        ' written.
        For I As Integer = 0 To MSH.RowCount - 2
            Stinsert &= "Union All Select " & X_Tankhah & "," & Val(MSH.Rows(I).Cells(0).Value) & ",'" & Sql_Text(MSH.Rows(I).Cells(1).Value) & "','" & Sql_Text(MSH.Rows(I).Cells(2).Value) & "'," & Val(MSH.Rows(I).Cells(3).Value) & ""
        Next
        ' Mid(..., 10) drops the leading "Union All" from the first fragment, so "Union All Select 5,..."
        ' becomes " Select 5,...". UNION ALL keeps two identical lines as two. With no rows before
        ' the last, no SELECT remains and the command returns False.
        If Not E_Data.Sql_Command(Me, " Insert Into HS_Tankhah_Dtl(Code_TN,Code_H,Date_TND,Sharh_TND,Price_TND) " & Mid(Stinsert, 10), True, "", Nothing) Then Return False
        ' The temporary table is emptied, not dropped, inside the same transaction.
        If Not E_Data.Sql_Command(Me, "Delete From " & xTmp_ST, True, "", Nothing) Then Return False
        Return True
    End Function
    '//////////////////////////////////////////////////////////////////////////////////////////////////
    Private Function Sql_Text(ByVal Value As Object) As String
        ' Nothing and DBNull become an empty string. Otherwise single quotes are doubled, so a'b
        ' becomes a''b for use inside SQL literals.
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function
End Class
