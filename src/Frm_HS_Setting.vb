' Loads the single settings row from HS_Setting into two checkboxes, two value fields and a set of
' color swatches, lets the user recolor swatches through a color dialog, and writes everything
' back in one UPDATE. Swatches are the TabPage5 controls tagged "...", and each swatch's Name
' doubles as its column name, so loading and saving pair them by name.
Imports ESH.Error
Imports System.Data.SqlClient
Imports ESH.Data

Public Class Frm_HS_Setting
    Inherits ESH.Tools.Form
    Public TableCode As Long
    Public TableName As String
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        L_data()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' CmdSave_Click is public, so this guard also blocks calls made from code while the button
        ' is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If S_Data() = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub
    Sub L_data()
        On Error GoTo L0
        Dim Ds As New DataSet
        Dim oSqlCommandBuilder As SqlDataAdapter = Nothing
        Dim Str As String = Nothing

        ' Open_Data fills the table "DB" in Ds and returns False on failure.
        If E_Data.Open_Data(Me, Ds, "Select * from HS_Setting ", oSqlCommandBuilder, "DB") = False Then Exit Sub

        Dim Drd As DataTable = Ds.Tables("DB")
        ' With no row, the controls keep their designer defaults; only row 0 is ever read.
        If Drd.Rows.Count = 0 Then Exit Sub
        Checkbox1.Checked = Drd.Rows(0).Item("IS_Barge")
        Checkbox2.Checked = Drd.Rows(0).Item("IS_Sanad_List")
        txt_Eft.Value = Drd.Rows(0).Item("Sanad_Start")
        txt_Ekht.Value = Drd.Rows(0).Item("Sanad_End")

        For j As Integer = 0 To TabPage5.Controls.Count - 1
            If TabPage5.Controls(j).Tag = "..." Then
                ' Colors are stored as Win32 integers, and FromWin32 turns them back into Color
                ' values.
                TabPage5.Controls(j).BackColor = System.Drawing.ColorTranslator.FromWin32(Drd.Rows(0).Item(TabPage5.Controls(j).Name))
            End If

        Next

        Drd = Nothing

        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub


    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str As String = ""
        ' Each fragment starts with a comma, and Mid(Str1, 2) later drops the first one, so ",
        ' IS_Barge = 1, IS_Sanad_List = 0" becomes " IS_Barge = 1, IS_Sanad_List = 0".
        Dim Str1 As String = ", IS_Barge = " & IIf(Checkbox1.Checked = True, "1", "0")
        Str1 &= ", IS_Sanad_List = " & IIf(Checkbox2.Checked = True, "1", "0")
        Str = " Update HS_Setting Set "

        For j As Integer = 0 To TabPage5.Controls.Count - 1
            If TabPage5.Controls(j).Tag = "..." Then
                Str1 &= ", " & TabPage5.Controls(j).Name & "=" & System.Drawing.ColorTranslator.ToWin32(TabPage5.Controls(j).BackColor)
            End If

        Next
        ' Single quotes are doubled so the value stays inside its SQL string literal.
        Str1 &= ",Sanad_Start ='" & Replace(Me.txt_Eft.Value & "", "'", "''") & "'"
        Str1 &= ",Sanad_End ='" & Replace(Me.txt_Ekht.Value & "", "'", "''") & "'"

        ' The UPDATE has no WHERE clause, so every row in HS_Setting receives these values.
        If E_Data.Sql_Command(Me, Str & vbNewLine & Mid(Str1, 2), True, "", Nothing) = False Then Return False

        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True

' After the error box, the function ends without a Return, so it yields the default False.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Sub VcmdColor5_Click(sender As Object, e As EventArgs) Handles NotTaraz.Click, zKhadamat.Click, zAnbar.Click, zKhazaneh.Click, zMaly.Click, zn_Hs_Shakhsi.Click, zn_Hs_Movaghat.Click, zn_Hs_Ghatie.Click, zn_Hs_Daem.Click, zUser_Admin.Click, zUser_ModirMaly.Click, zUser_Karbar.Click, zUser_Hesabdar.Click, zHoghogh.Click
        Dim colorDialog1 As New ColorDialog()
        colorDialog1.Color = sender.BackColor

        ' Allows the user to specify custom colors in the application.
        colorDialog1.FullOpen = True
        colorDialog1.ShowDialog(Me)

        ' If the dialog is cancelled, Color still holds the starting color, so the swatch keeps
        ' its color.
        sender.BackColor = colorDialog1.Color

    End Sub

End Class
