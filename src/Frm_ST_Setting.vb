''' <summary>
''' Loads the Is_Graphic and IS_Wait flags from the first row of the Setting table into two check
''' boxes, and writes them back when Save is pressed. A successful save sets DialogResult to Yes,
''' which closes the form when it was shown modally. When the saved graphic state differs from
''' Graphic_Enabled, graphic settings are reloaded and reapplied to MdiMainForm.
''' </summary>
Public Class Frm_ST_Setting
    Public TableCode As Int64
    Public TableName As String

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        L_data()
    End Sub
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub CmdSave_Click(sender As Object, e As EventArgs) Handles CmdSave.Click
        ' Because this handler is public and may be called directly, nothing is saved while the
        ' button is hidden or disabled.
        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then Exit Sub
        If S_Data() = True Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes

    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim dt As New DataSet

        If ESH_SData.Open_Data(Me, dt, "Select * from Setting ", Nothing, "DB") = False Then Exit Sub
        With dt.Tables("DB")
            ' An empty table leaves both check boxes at their designer defaults.
            If .Rows.Count = 0 Then Exit Sub
            Che_Graphic.Checked = .Rows(0)("Is_Graphic")
            CHB_Wait.Checked = .Rows(0)("IS_Wait")

        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)

    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Tmp_Str As String = ""
        Tmp_Str = " Update Setting Set "
        ' CheckState is concatenated as its integer value (Unchecked 0, Checked 1, Indeterminate
        ' 2), and with no WHERE clause every Setting row is updated.
        Tmp_Str &= "Is_Graphic = " & Che_Graphic.CheckState
        Tmp_Str &= ",IS_Wait = " & CHB_Wait.CheckState

        ' Return Nothing in a Boolean function yields False, so the caller leaves DialogResult
        ' unset.
        If ESH_SData.Sql_Command(Me, Tmp_Str) = False Then Return Nothing
        If Che_Graphic.CheckState <> Graphic_Enabled Then
            Mdl_Graphic_Setting_Load()
            Mdl_GraphicLoad(MdiMainForm, MdiMainForm.Name)
        End If
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
        Return Nothing

    End Function
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Che_Graphic.KeyPress
        ' Enter on the graphic check box moves focus to Save instead of saving immediately.
        If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub

        Select Case sender.name
            Case Che_Graphic.Name
                Focus_(CmdSave)
        End Select

    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub CmdSelect_Click(sender As Object, e As EventArgs)
        Dim Tmp_rpt_Dir As New FolderBrowserDialog
        On Error GoTo L0

L0:

    End Sub
End Class
