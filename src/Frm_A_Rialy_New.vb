''' <summary>
''' Issues a rial-valued warehouse document up to a chosen date for the warehouse held in
''' Mdls_Anbar.A_R_Anbar. The constructor loads branches into Z_SH_Shobe, and Load sets the default
''' date and warehouse. Save checks the date, then calls MDL_A_Rialy_PR with True to get shortage
''' and voucher counts, and any nonzero count stops the save. After branch validation and a Yes
''' confirmation, S_Data runs Sp_Rialy and the A_Rialy insert in one batch, reads back the new ID
''' and passes it to Mdl_A_Sanad_Rialy. Preview runs the same check with False.
''' </summary>
Public Class Frm_A_Rialy_New
    ''' <summary>
    ''' کد جدول انتخاب شده مربوطه
    ''' </summary>
    Public TableCode As Long

    ''' <summary>
    ''' نام جدول انتخاب شده مربوطه
    ''' </summary>
    Public TableName As String


    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Only Enter (Chr(13)) acts, moving focus from the date control to the save button.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Date1.Z_KeyLost
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Z_Date1.Name : CmdSave.Focus()
        End Select
    End Sub
    Public Sub New()
        InitializeComponent()
        MDLs_Shobe.Shobe_Load(Z_SH_Shobe)
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Z_Date1.Text = MeDate
        Z_S_Anbar.z_ID = Mdls_Anbar.A_R_Anbar
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim _Sar As Long, _Hav As Long
        ' The handler is not private, so this also stops direct calls while the button is hidden
        ' or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub
        If Not Mdls_Sanad.Mdl_Sanad_Date(Me.Z_Date1.Text) Then Exit Sub
        ' After the wait indicator is shown, every path ends at L0, which removes it.
        ESH_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        ' The counts come back in _Sar and _Hav; for example, _Sar = 3 reports three shortage rows
        ' and skips saving. If the call returns False, neither count is checked.
        If Mdls_Anbar.MDL_A_Rialy_PR(Me, Mdls_Anbar.A_R_Anbar, Z_Date1.Text, True, _Sar, _Hav) Then
            If _Sar > 0 Then
                E_Error.MDL_MsgBox("تعداد " & _Sar & " رديف كسري موجودي وجود دارد، لطفا تصحيح نماييد", MsgBoxStyle.OkOnly, "", MsgBoxStyle.DefaultButton1)
                GoTo L0
            End If
            If _Hav > 0 Then
                E_Error.MDL_MsgBox("تعداد " & _Hav & " حواله و رسید انبار وجود دارد، لطفا تصحيح نماييد", MsgBoxStyle.OkOnly, "", MsgBoxStyle.DefaultButton1)
                GoTo L0
            End If
        End If
        If Not Z_SH_Shobe.Check_Validate Then GoTo L0
        ' Only Yes proceeds, and the success message appears only when S_Data returns True.
        If E_Error.MDL_MsgBox("ريالي شود؟", MsgBoxStyle.YesNo, "", MsgBoxStyle.DefaultButton1) = MsgBoxResult.Yes Then
            If S_Data() Then E_Error.MDL_MsgBox("سند ريالي انبار تا تاريخ " & Z_Date1.Text & " صادر شد.", MsgBoxStyle.OkOnly, "", MsgBoxStyle.DefaultButton1)
        End If
L0:     ESH_Public.Mdl_Wait_Remove(Me)
    End Sub
    Private Function S_Data() As Boolean
        ' Any runtime error jumps to L0, which reports it and returns Nothing, which is False for
        ' a Boolean.
        On Error GoTo L0
        Dim _Sql As String = ""
        Dim _ID_A_Rialy As Long
        '================================ Insert A_Rialy
        _Sql = "Insert into A_Rialy "
        _Sql += "(Code_AN,Date_Ri,Code_User,Code_Shobe) values("
        _Sql &= Mdls_Anbar.A_R_Anbar
        ' Single quotes are doubled so the date stays a valid SQL literal.
        _Sql += ", '" & Replace(Z_Date1.Text, "'", "''") & "'"
        _Sql += ", " & ESH_User.z_User.Code_User
        _Sql &= "," & Z_SH_Shobe.Null_String
        _Sql += ")"
        ' Sp_Rialy receives the warehouse, the period start and the chosen date in the same
        ' command as the insert. On failure the function returns False.
        If E_Data.Sql_Command(Me, " dbo.Sp_Rialy " & Mdls_Anbar.A_R_Anbar & ",'" & Replace(Dore_S_Date, "'", "''") & "','" & Replace(Z_Date1.Text, "'", "''") & "' " & vbCrLf & _Sql, True, "", Nothing) = False Then
            Exit Function
        End If
        ' The new record is taken to be the highest ID_A_Ri for this warehouse.
        _ID_A_Rialy = E_Data.Find_Data(Me, "Select Max(ID_A_Ri) From A_Rialy Where Code_AN =" & Mdls_Anbar.A_R_Anbar)
        '================================== Insert A_Sanad_Data 
        Mdls_Anbar.Mdl_A_Sanad_Rialy(Me, _ID_A_Rialy, Mdls_Anbar.A_R_Anbar, Dore_S_Date, Z_Date1.Text)
        ' When the form is shown with ShowDialog, this closes it and returns Yes to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:     E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
        Return Nothing
    End Function

    Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
        Dim _Sar As Long, _Hav As Long
        ' The shortage and voucher counts are ignored here.
        MDL_A_Rialy_PR(Me, Mdls_Anbar.A_R_Anbar, Z_Date1.Text, False, _Sar, _Hav)
    End Sub
End Class
