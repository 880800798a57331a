' Adds and edits one row of the S_Shobe table. A caller sets TableCode before the form loads: a
' positive value loads that row into the fields through L_data, and zero proposes a code from
' E_Data.Max_Data for a new row. Saving checks the code and name, then S_Data builds a
' parameterised UPDATE or INSERT depending on TableCode and runs it. On success the form's
' DialogResult becomes Yes.
Imports System.Windows.Forms
Imports System.Data
Imports RALVELIN.Data
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class Frm_S_Shobe
    Dim EditMode As Boolean = False
    Public TableCode As Long
    Public TableName As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The edit path returns early, so the loaded code is not replaced by a proposed one.
        If TableCode > 0 Then
            L_data()
            Exit Sub
        End If
        txtCode.Text = E_Data.Max_Data(Me, "S_Shobe", "Code_Shobe", 1)

    End Sub


    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public, so a direct call is refused while the button is hidden or
        ' disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        ' Val turns empty or non-numeric text into 0, which fails this check. Text like "12abc"
        ' gives 12 and passes.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")

            Exit Sub
        End If
        ' Only a completely empty name is rejected here; S_Data trims the text before saving it.
        If txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")

            Exit Sub
        End If
        ' S_Data's Boolean result is not checked, so focus returns to the code box whether or not
        ' the save worked.
        S_Data()
        txtCode.Focus()
    End Sub
#Region "Load - Save"
    Sub L_data()
        On Error GoTo L0
        Dim DT_Data As New DataSet
        If E_Data.Open_Data(Me, DT_Data, "Select * from S_Shobe Where Code_Shobe = " & TableCode, Nothing, "DB") = False Then
            Exit Sub
        End If
        Dim DT As DataTable = DT_Data.Tables("DB")
        ' With no matching row the fields stay blank and EditMode stays False.
        If DT.Rows.Count = 0 Then Exit Sub
        EditMode = True
        txtCode.Text = DT.Rows(0).Item("Code_Shobe")
        txtName.Text = DT.Rows(0).Item("Name_Shobe")

        Z_SH_Shobe.z_ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_Shobe_Master"))
        Z_Hesab1.z_ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_H_Shobe"))
        Z_Sarfasl1.z_ID = RALVELIN_Public.Null_Load(DT.Rows(0).Item("Code_SF_Shobe"))

        DT.Dispose()

        Exit Sub
' Any runtime error raised while loading jumps here and is reported through E_Error.Error_Box.
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
      
    End Sub



    Private Function S_Data() As Boolean

        Dim SQL As String
        ' Because WHERE uses the old code (@STID) and SET writes txtCode, an edit can change the
        ' row's own code.
        Select Case TableCode
            Case Is > 0
                SQL = "Update S_Shobe SET " & _
                    "Code_Shobe=@Code_Shobe, " & _
                    "Name_Shobe=@Name_Shobe, " & _
                    "Code_Shobe_Master=@Code_Shobe_Master, " & _
                    "Code_H_Shobe=@Code_H_Shobe, " & _
                    "Code_SF_Shobe=@Code_SF_Shobe, " & _
                    "BGN=@BGN  WHERE Code_Shobe = @STID"
            Case 0
                SQL = "INSERT INTO S_Shobe ("
                SQL &= "Code_Shobe, Name_Shobe, Code_Shobe_Master, Code_H_Shobe, Code_SF_Shobe, BGN"
                SQL &= ") Values ("
                SQL &= "@Code_Shobe ,@Name_Shobe ,@Code_Shobe_Master ,@Code_H_Shobe ,@Code_SF_Shobe ,@BGN"
                SQL &= ")"
        End Select

        Dim Params As New Databank.RALVELIN_ParametrCollection

        ' @STID is added for both statements; the INSERT text never references it.
        Params.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        Params.Add("@Code_Shobe", SqlDbType.Int, Val(txtCode.Text), False, 0)
        Params.Add("@Name_Shobe", SqlDbType.VarChar, txtName.Text.Trim, False, 0)
        Params.Add("@Code_Shobe_Master", SqlDbType.Int, Z_SH_Shobe.z_ID, True, 0)
        ' Both the account ID and the Code_SF_Shobe value are saved only when the account ID is
        ' positive. For example, a z_ID of "0" stores NULL in both columns.
        If Val(Z_Hesab1.z_ID) > 0 Then
            Params.Add("@Code_H_Shobe", SqlDbType.VarChar, Z_Hesab1.z_ID, True, 0)
            Params.Add("@Code_SF_Shobe", SqlDbType.Int, Z_Sarfasl1.z_ID, True, 0)

        Else
            Params.Add("@Code_H_Shobe", SqlDbType.VarChar, Nothing, True, 0)
            Params.Add("@Code_SF_Shobe", SqlDbType.Int, Nothing, True, 0)
        End If


        Params.Add("@BGN", SqlDbType.TinyInt, 1, False, 0)


        ' Assigning DialogResult closes a modally shown form; on failure the function returns its
        ' default False.
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, Params.Params, True, 0) Then
            Me.DialogResult = DialogResult.Yes
            S_Data = True
        Else
            Exit Function
        End If

    End Function

#End Region
  

   
End Class
