''' <summary>
''' Form for viewing, adding and editing one company row in E_Company. On load, the group combo is
''' filled with the distinct non-empty group names already in the table. If TableCode is positive,
''' L_data loads that row and switches to edit mode; otherwise the code box is filled from Max_Data.
''' On save, the code and name are validated, then S_Data builds an UPDATE or INSERT with quotes
''' doubled and runs it. It then logs the change, stores or clears the picture and calls Empty,
''' which clears TableCode and EditMode.
''' </summary>
Public Class Frm_ST_Company
    Public TableName As String
    ''' <summary>
    ''' The caller sets this before the form loads; a positive value selects the row to edit, and
    ''' Empty sets it back to 0.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Chooses UPDATE or INSERT in S_Data. It becomes True only when L_data finds a row, so a
    ''' TableCode with no matching row still saves as an insert.
    ''' </summary>
    Dim EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '__________________Groh
        ESH_SData.FillComboBox(Me, CB_Groh, "SELECT Distinct Name_Group FROM dbo.E_Company  WHere Name_Group <> '' Order By Name_Group", False, -1)

        If TableCode > 0 Then
            L_data()
        Else
            txtcode.Text = ESH_SData.Max_Data(Me, "E_Company", "Code_Comp", 1)
        End If
    End Sub

    Public Sub Empty()
        txtcode.Clear()
        txtname.Clear()
        txtmatn.Clear()
        txtadd.Clear()
        Z_Pic1.Image = Nothing
        TableCode = 0
        txtcode.Enabled = True
        EditMode = False
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Returns when the button is hidden or disabled, so calling this public handler directly
        ' does nothing in that state.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If txtcode.Check_Validate(Nothing) = False Then Exit Sub
        If txtname.Check_Validate(Nothing) = False Then Exit Sub
        ' On success DialogResult becomes Yes, which closes a form shown modally; on failure focus
        ' goes back to the code box.
        If S_Data() = True Then
            MdiMainForm.Mdi_Dore()
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Focus_(txtcode)
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo err_
        Dim ds As New DataSet
        ' Exits quietly when the query fails or returns no row, leaving EditMode False.
        If Not (ESH_SData.Open_Data(Me, ds, "Select * from E_Company Where Code_Comp = '" & TableCode & "'", Nothing, "DB")) Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        EditMode = True
        Dim tbl As DataTable = ds.Tables(0)
        ' The first three columns are read by position and the rest by name, so column order in
        ' E_Company matters here.
        txtcode.Text = tbl.Rows(0).Item(0).ToString
        txtname.Text = tbl.Rows(0).Item(1).ToString
        txtmatn.Text = tbl.Rows(0).Item(2).ToString
        txtadd.Text = tbl.Rows(0).Item("ADD_Comp").ToString
        Z_Pic1.Image = Mdl_PicLoading(tbl.Rows(0).Item("PIC_Comp"))
        txTel.Text = tbl.Rows(0).Item("Tel_Comp").ToString
        txtFax.Text = tbl.Rows(0).Item("Fax_Comp").ToString
        txtEgh.Text = tbl.Rows(0).Item("Serial_Comp").ToString
        txtPost.Text = tbl.Rows(0).Item("Post_Comp").ToString
        txtSabt.Text = tbl.Rows(0).Item("Sabt_Comp").ToString
        txtMeli.Text = tbl.Rows(0).Item("Meli_Comp").ToString
        CB_Groh.Text = tbl.Rows(0).Item("Name_Group").ToString
        tbl = Nothing
        ' The code is locked while editing because the UPDATE matches rows on TableCode, not on
        ' the box text.
        txtcode.Enabled = False
        Exit Sub
err_:
        Dim txt As String = ""
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, txt)
    End Sub
    Private Function SqlText(ByVal value As String) As String
        ' Doubles single quotes so text such as O'Neil stays inside its SQL literal as O''Neil.
        Return value.Replace("'", "''")
    End Function
    Private Function S_Data() As Boolean
        On Error GoTo err_
        Dim sql As String = ""
        If EditMode = True Then
            sql = "Update E_Company Set "
            sql &= " Name_Comp = '" & SqlText(txtname.Text.Trim) & "'"
            sql &= ",Sub_Comp ='" & SqlText(txtmatn.Text.Trim) & "'"
            sql &= ",ADD_Comp ='" & SqlText(txtadd.Text.Trim) & "' "
            sql &= ",Tel_Comp ='" & SqlText(txTel.Text.Trim) & "' "
            sql &= ",Fax_Comp ='" & SqlText(txtFax.Text.Trim) & "' "
            sql &= ",Serial_Comp ='" & SqlText(txtEgh.Text.Trim) & "' "
            sql &= ",Post_Comp ='" & SqlText(txtPost.Text.Trim) & "' "
            sql &= ",Sabt_Comp ='" & SqlText(txtSabt.Text.Trim) & "' "
            sql &= ",Meli_Comp ='" & SqlText(txtMeli.Text.Trim) & "' "
            sql &= ",Name_Group ='" & SqlText(CB_Groh.Text.Trim) & "' "
            sql &= " Where Code_Comp = " & TableCode
        Else
            ' There is no column list, so the values must follow the table's column order; the
            ' fourth column gets Null here.
            sql = "Insert into E_Company values("
            ' Val takes the leading number, so "12a" gives 12 and an empty box gives 0.
            sql &= Val(txtcode.Text)
            sql &= ",'" & SqlText(txtname.Text.Trim) & "'"
            sql &= ",'" & SqlText(txtmatn.Text.Trim) & "'"
            sql &= ", Null"
            sql &= ",'" & SqlText(txtadd.Text.Trim) & "'"
            sql &= ",'" & SqlText(txTel.Text.Trim) & "' "
            sql &= ",'" & SqlText(txtFax.Text.Trim) & "' "
            sql &= ",'" & SqlText(txtEgh.Text.Trim) & "' "
            sql &= ",'" & SqlText(txtPost.Text.Trim) & "' "
            sql &= ",'" & SqlText(txtSabt.Text.Trim) & "' "
            sql &= ",'" & SqlText(txtMeli.Text.Trim) & "' "
            sql &= ",'" & SqlText(CB_Groh.Text.Trim) & "' "
            sql &= ")"
        End If
        If ESH_SData.Sql_Command(Me, sql, True, "", Nothing) Then
            ESH_Public.User_Log(4, txtcode.Text, Me.Text & " " & txtname.Text)
            ' The picture is keyed by Val(txtcode.Text); in edit mode this is the loaded code,
            ' because the box is disabled.
            If Z_Pic1.Image IsNot Nothing Then
                MDL_SaveImage(Me, CInt(Val(txtcode.Text)), Z_Pic1.Image, "E_Company", "Code_Comp", "Pic_Comp")
            Else
                ESH_SData.Sql_Command(Me, "Update E_Company Set Pic_Comp = Null Where Code_Comp = " & Val(txtcode.Text), True, "", Nothing)
            End If
            Empty()
            Return True
        End If
        ' Reached when the command fails, so the function returns its default False.
        Exit Function
err_:
        Dim txt As String = ""
        ' The error is shown and the function returns False, so CmdSave_Click keeps the form open.
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, txt)
    End Function

End Class
