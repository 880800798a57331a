''' <summary>
''' Loads and saves one text entry of table K_Yaddasht, keyed by the Date_Y value held in TableName.
''' On load, L_data looks for that key and, if a row exists, shows its Matn_Y in txtMatn and sets
''' EditMode. S_Data reads EditMode to choose between an Update and an Insert, so TableName must be
''' set before the form loads.
''' </summary>
Public Class Frm_K_Yaddasht


    '==================================================
    'Table From    =  K_Yaddasht
    '==================================================

    Public TableCode As Long
    Public TableName As String
    Private EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        L_data()
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Ignores the call when the button is hidden or disabled, even if the handler is invoked
        ' from code.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        Call S_Data()
    End Sub
    Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        ' Doubling apostrophes keeps the key inside the SQL literal, for example O'Neil becomes
        ' O''Neil.
        If E_Data.Open_Data(Me, DS, "Select Matn_Y from K_Yaddasht Where Date_Y = '" & Replace(TableName & "", "'", "''") & "'", Nothing, "DB") = False Then Exit Sub
        Dim MyTable As DataTable
        MyTable = DS.Tables("DB")
        ' With no row, EditMode stays False, so saving inserts a new row.
        If MyTable.Rows.Count = 0 Then Exit Sub
        EditMode = True
        txtMatn.Text = MyTable.Rows(0).Item(0).ToString

        MyTable = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str As String = ""
        If EditMode Then
            Str = " Update K_Yaddasht Set "
            Str = Str & " Matn_Y = '" & Replace(txtMatn.Text & "", "'", "''") & "'"
            Str = Str & " Where Date_Y = '" & Replace(TableName & "", "'", "''") & "'"
        Else
            Str = "Insert into K_Yaddasht values("
            Str = Str & "'" & Replace(TableName & "", "'", "''") & "'"
            Str = Str & ",'" & Replace(txtMatn.Text & "", "'", "''") & "'"
            Str = Str & ")"
        End If
        ' If the command fails, the function returns False and the form stays open.
        If E_Data.Sql_Command(Me, Str, True, "", Nothing) = False Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Dispose()
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
End Class
