' Dialog that adds or edits one account row in the H_Hesab table. Callers set the public fields
' before showing it: Code_GH selects the parent row whose code and name fill TextBox1 and
' TextBox2, TableName names an existing Code_H to edit, MaxLen fixes the exact length of the
' own-code box TextBox3, and Code_Sath is stored on insert. On load the inputs are cleared, then
' L_data fills them and sets EditMode. The save button validates the inputs, and S_Data writes an
' Update or an Insert, then resets the form and returns DialogResult.Yes.
Imports Janus.Windows.GridEX
Imports ESH.Public.User
Imports System.Windows.Forms
Imports System.Data.SqlClient
Public Class Frm_H_Hesab_New
  Public TableName As String
  Public TableCode As Long
  Public Code_Sath As Integer
  Public Code_GH As String
  Public MaxLen As Integer
  ''' <summary>
  ''' Chooses Update over Insert in S_Data. Only L_data sets it, when the TableName row is found,
  ''' and Empty clears it.
  ''' </summary>
  Private EditMode As Boolean
  Private IsSave As Boolean
  Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
  End Sub
  Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
    Me.Close()
    Exit Sub
  End Sub

  Public Sub New()
    'This call is required by the Windows Form Designer.
    EditMode = False

    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
  End Sub

  Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' This must run before L_data, because the seed code and the length check both read
    ' TextBox3.MaxLength.
    TextBox3.MaxLength = MaxLen
    TextBox1.Clear()
    TextBox2.Clear()
    Me.Empty()
    L_data()
  End Sub

  Public Sub Empty()
    TextBox3.Clear()
    TextBox4.Clear()
    If Z_SH1.Enabled = True Then
      Z_SH1.Clear()
    End If

    EditMode = False
  End Sub

  Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
    If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
    If TextBox3.Text = Nothing Then
      MdlsPoblic.E_Error.EmptyError(TextBox3, Label3.Text, "")
      Exit Sub
    End If

    ' The code must fill the box exactly. With MaxLen 3, "07" is rejected and "007" passes.
    If Not Trim(TextBox3.Text).Length = TextBox3.MaxLength Then
      MdlsPoblic.E_Error.EmptyError(TextBox3, Label3.Text, "")
      Exit Sub
    End If

    If TextBox4.Text = Nothing Then
      MdlsPoblic.E_Error.EmptyError(TextBox4, Label4.Text, "")
      Exit Sub
    End If

    ' A group is required only while the picker is both enabled and visible. L_data hides it when
    ' a parent row exists.
    If Z_SH1.Enabled = True And Z_SH1.Visible = True And Z_SH1.z_ID = Nothing Then
      MdlsPoblic.E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption, "")
      Exit Sub
    End If

    Me.S_Data()
    TextBox3.Focus()
  End Sub

  Public Sub L_data()
    On Error GoTo ErrorHandler
    Dim Ds As New DataSet
    ' When the parent row exists, its code becomes the prefix of the new Code_H. Hiding Z_SH1
    ' makes S_Data store Code_Groh as Null.
    If MdlsPoblic.E_Data.Open_Data(Me, Ds, "Select Code_H,Name_H from H_Hesab Where Code_H = '" & Replace(Code_GH, "'", "''") & "'", Nothing) = False Then Exit Sub
    If Ds.Tables("DB").Rows.Count > 0 Then
      EditMode = False
      TextBox1.Text = Ds.Tables("DB").Rows(0).Item(0).ToString
      TextBox2.Text = Ds.Tables("DB").Rows(0).Item(1).ToString
      Z_SH1.Visible = False
    End If

    If TableName > 0 Then
      Dim Ds2 As New DataSet
      If MdlsPoblic.E_Data.Open_Data(Me, Ds2, "Select Code_HT,Name_H,Code_Groh from H_Hesab Where Code_H = '" & Replace(TableName, "'", "''") & "'", Nothing) = False Then Exit Sub
      Dim Dt As DataTable = Ds2.Tables("DB")
      If Dt.Rows.Count = 0 Then Exit Sub
      EditMode = True
      TextBox3.Text = Dt.Rows(0).Item("Code_HT").ToString
      TextBox4.Text = Dt.Rows(0).Item(1).ToString
      Z_SH1.z_ID = MdlsPoblic.ESH_Public.Null_Load(Dt.Rows(0).Item(2))
      Dt = Nothing
    Else
      Dim PC As String = ""
      ' Builds a seed of MaxLength digits with 1 at both ends. For MaxLength 4 the loop adds "00",
      ' giving "1001".
      For S As Integer = 1 To CInt(TextBox3.MaxLength - 2)
        PC = "0" & PC
      Next
      PC = "1" & PC & "1"
      Dim Filed_Name As String = "H_Hesab"
      If Code_GH <> Nothing Then
        ' With a parent, the maximum is searched only among its ungrouped children.
        Filed_Name = "H_Hesab Where Code_Groh is null and Code_GH = '" & Replace(Code_GH, "'", "''") & "'"
      End If
      Dim C_Dar_Server As String = MdlsPoblic.E_Data.Max_Data(Me, Filed_Name, "Code_HT", Val(PC))
      ' A proposed code longer than the box is dropped, so the user must type one.
      If Len(C_Dar_Server) > TextBox3.MaxLength Then C_Dar_Server = Nothing
      TextBox3.Text = C_Dar_Server
    End If
    Exit Sub
ErrorHandler:
    MdlsPoblic.E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)
  End Sub

  Private Function S_Data() As Boolean
    On Error GoTo ErrorHandler
    Dim Str As String = ""
    If EditMode Then
      ' Code_H is the parent prefix followed by the own code. For example, "10" and "01" give
      ' "1001". With no parent, Code_GH falls back to the own code.
      Str = "Update H_Hesab Set" & " Code_H = '" & Replace(TextBox1.Text.Trim & TextBox3.Text.Trim, "'", "''") & "',Code_HT ='" & Replace(TextBox3.Text.Trim, "'", "''") & "',Name_H ='" & Replace(TextBox4.Text.Trim, "'", "''") & "',Code_GH='" & IIf(Code_GH = Nothing, Replace(TextBox3.Text.Trim, "'", "''"), Replace(Code_GH, "'", "''")) & "',Code_Groh=" & IIf(Z_SH1.Visible, Z_SH1.z_ID, "Null") & " Where Code_H ='" & Replace(TableName, "'", "''") & "'"
    Else
      Str = "Insert into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath,Code_Groh) values('" & Replace(TextBox1.Text.Trim & TextBox3.Text.Trim, "'", "''") & "','" & Replace(TextBox4.Text.Trim, "'", "''") & "','" & IIf(Code_GH = Nothing, Replace(TextBox3.Text.Trim, "'", "''"), Replace(Code_GH, "'", "''")) & "','" & Replace(TextBox3.Text.Trim, "'", "''") & "'," & Code_Sath & "," & IIf(Z_SH1.Visible, Z_SH1.z_ID, "Null") & ")"
    End If
    ' Returning Nothing here gives False, so the form stays open with its inputs kept.
    If MdlsPoblic.E_Data.Sql_Command(Me, Str, True, "") = False Then Return Nothing
    MdlsPoblic.ESH_Public.User_Log(ZS_User_Log.EConstructorChanges, TextBox1.Text, Me.Text & " " & TextBox4.Text)
    ' Empty also resets EditMode, so any later save on this instance inserts.
    Me.Empty()
    IsSave = True
    ' Setting DialogResult closes a modally shown form and reports success to the caller.
    Me.DialogResult = Windows.Forms.DialogResult.Yes
    Return True
ErrorHandler:
    MdlsPoblic.E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True)
  End Function

  Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress
    Select Case sender.Name
      Case TextBox3.Name
        MouseKeybord.MDL_Num_Adad(e, "")

    End Select

    ' Enter moves focus forward through the fields and ends on the save button.
    If e.KeyChar <> Chr(13) Then Exit Sub
    Select Case sender.Name
      Case TextBox3.Name
        TextBox4.Focus()
      Case TextBox4.Name
        If Z_SH1.Visible = True Then
          Z_SH1.Focus()
        Else
          CmdSave.Focus()
        End If
      Case Z_SH1.Name
        CmdSave.Focus()
    End Select
  End Sub

  Private Sub Z_SH1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
    CmdSave.Focus()
  End Sub
End Class
