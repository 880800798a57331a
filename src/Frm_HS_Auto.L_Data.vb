Partial Public Class Frm_HS_Auto
    ''' <summary>
    ''' Loads the header of voucher Code_S into the fields, as Frm_HS_Sanad_L.L_Data does: number,
    ''' date, description, type and level. A voucher the user may not change, or one that is
    ''' permanent or void, hides the save. A number with no voucher yet (a new voucher) takes the
    ''' automatic voucher's own date and description.
    ''' </summary>
    Public Sub L_Data(ByVal Code_S As Long)
        On Error GoTo L0
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select * from HS_Sanad Where Code_S =" & Code_S) = False Then Exit Sub
        CmdSave.Visible = True
        With DS.Tables("DB")
            If .Rows.Count = 0 Then
                Z_Date1.Text = TableDate
                txtSharh.Text = TableSharh
                Exit Sub
            End If
            txtCode.Text = .Rows(0).Item("Code_S").ToString
            Z_Date1.Text = .Rows(0).Item("Date_S").ToString
            txtSharh.Text = .Rows(0).Item("Sharh_S").ToString
            If .Rows(0).Item("Level_U") < ESH_User.z_User.Level_User Then
                CMB_User.SelectedIndex = -1
            Else
                CMB_User.SelectedIndex = .Rows(0).Item("Level_U") - ESH_User.z_User.Level_User
            End If
            Select Case .Rows(0).Item("BGM")
                Case Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi : cmbNoe.SelectedIndex = 0
                Case Zen_Noe_Sanad_BGN.zn_Hs_Movaghat : cmbNoe.SelectedIndex = 1
            End Select
            If Mdls_Sanad.Mdl_Sanad_Level(Me, Code_S) = True Or Mdls_Sanad.Mdl_Sanad_Daem(Me, Code_S, .Rows(0).Item("BGM").ToString, True, False) = True Then
                CmdSave.Visible = False
            End If
        End With
        Exit Sub
L0:     E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
End Class
