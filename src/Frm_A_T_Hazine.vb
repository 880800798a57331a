''' <summary>
''' Edits one A_T_Hazine row: if TableCode is set before loading, L_data reads that row and sets
''' EditMode, so saving issues an UPDATE keyed by the loaded code; otherwise loading proposes a new
''' code from Max_Data and saving issues an INSERT. CmdSave_Click checks the code, name and Z_Hesab1
''' before calling S_Data, which sets DialogResult to Yes on success. Pressing Enter moves focus
''' from the code to the name, Z_Hesab1, Z_Sarfasl1 and then the save button.
''' </summary>
Public Class Frm_A_T_Hazine
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Stays False unless L_data finds the row, so a TableCode with no matching row still saves as
    ''' an INSERT.
    ''' </summary>
    Dim EditMode As Boolean = False
    
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call MdlsPoblic.Mdl_FrmClosing(Me)
    End Sub
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' TableCode must be assigned before the form loads; zero or negative means a new record.
        If TableCode > 0 Then
            Call L_data()
        Else
            'تعيين كد اتوماتيك
            txtCode.Text = MdlsPoblic.E_Data.Max_Data(Me, "A_T_Hazine", "Code_AHZ", 1)
        End If

    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        ' The handler is Public, so this guard blocks direct calls while the button is hidden or
        ' disabled.
        If (Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False) Then Exit Sub

        ' Val returns 0 for non-numeric text, so "abc" is reported as an empty code; only the
        ' first failing field is reported.
        If Val(Me.txtCode.Text) < 1 Then
            MdlsPoblic.E_Error.EmptyError(txtCode, Label1.Text)
        ElseIf Me.txtName.Text = "" Then
            MdlsPoblic.E_Error.EmptyError(txtName, Label2.Text)
        ElseIf Me.Z_Hesab1.Text = Nothing Then
            MdlsPoblic.E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption)
        Else
            Call S_Data()
            txtCode.Focus()
        End If

    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        Dim AdpMain As SqlClient.SqlDataAdapter
        If Not MdlsPoblic.E_Data.Open_Data(Me, ds, "Select * from A_T_Hazine Where Code_AHZ = " & TableCode, AdpMain, "DB") Then Exit Sub
        With ds.Tables("DB")
            ' With no row, EditMode stays False and the fields stay blank.
            If .Rows.Count = 0 Then Exit Sub
            Me.EditMode = True
            ' Columns are read by position: code, name, Z_Hesab1 id, then Z_Sarfasl1 id through
            ' Null_Load.
            Me.txtCode.Text = .Rows(0).Item(0).ToString
            Me.txtName.Text = .Rows(0).Item(1).ToString
            Z_Hesab1.z_ID = .Rows(0).Item(2).ToString
            Z_Sarfasl1.z_ID = MdlsPoblic.ESH_Public.Null_Load(.Rows(0).Item(3))
        End With

        Exit Sub
L0:
        Call MdlsPoblic.E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0

        Dim sql As String = ""
        If EditMode Then

            sql = " Update A_T_Hazine Set "

            ' The code itself may change here, while the Where clause still matches TableCode, the
            ' code originally loaded.
            sql &= " Code_AHZ = " & Val(txtCode.Text)
            sql &= ",Name_AHZ = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            sql &= ",Code_H_Z =  '" & (Z_Hesab1.z_ID & "").Replace("'", "''") & "'"
            sql &= ",Code_SF_Z =  " & MdlsPoblic.ESH_Public.Null_Save(Z_Sarfasl1.z_ID)
            sql &= ",BGN =  1"
            sql &= " Where Code_AHZ =" & TableCode

        Else
            ' The column order is implied: code, name, Z_Hesab1 id, Z_Sarfasl1 id, BGN; single
            ' quotes are doubled so the text stays one literal.
            sql = "Insert into A_T_Hazine values(" & Val(txtCode.Text) & ",'" & txtName.Text.Trim.Replace("'", "''") & "' "
            sql &= ",'" & (Z_Hesab1.z_ID & "").Replace("'", "''") & "'," & MdlsPoblic.ESH_Public.Null_Save(Z_Sarfasl1.z_ID)
            sql &= ",1)"
        End If
        ' On failure the function returns False and DialogResult is left unchanged.
        If Not MdlsPoblic.E_Data.Sql_Command(Me, sql, True) Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        Return True

L0:
        Call MdlsPoblic.E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function


    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Sarfasl1.z_KeyLost, txtName.KeyPress, txtCode.KeyPress, Z_Hesab1.z_KeyLost
        Select Case sender.Name
            Case Me.txtCode.Name
                ' Only the code box filters keys through MDL_Num_Adad.
                MouseKeybord.MDL_Num_Adad(e)

        End Select
        If e.KeyChar = Chr(13) Then

            Select Case sender.Name
                Case Me.txtCode.Name
                    Me.txtName.Focus()
                Case Me.txtName.Name
                    Me.Z_Hesab1.Focus()
                Case Me.Z_Hesab1.Name
                    Me.Z_Sarfasl1.Focus()
                Case Me.Z_Sarfasl1.Name
                    Me.CmdSave.Focus()
            End Select


        End If
    End Sub

End Class
