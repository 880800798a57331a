''' <summary>
''' The voucher that Mdl_Edit_Sanad opens when HS_Setting.IS_Sanad_List is 0 and that the "new
''' voucher" shortcut names: the header, totals, checks and save of Frm_HS_Sanad_L, with the lines
''' entered through the line dialog Frm_HS_Sabt_New (new, put between, edited) instead of in the
''' grid, kept by their place (RowNumber). A saved voucher open here is marked in HS_Open while it
''' is, so another user's Mdl_Sanad_Level refuses it.
''' </summary>
Public Class Frm_HS_Sanad
    Inherits Frm_HS_Sanad_L
    Friend WithEvents CmdSNew, CmdSMid, CmdSEdit, CmdSDelete As Button
    Private Code_Open As Long

    Public Sub New(ByVal Code_Sanad As Long, ByVal Code_Sabt As Long)
        MyBase.New(Code_Sanad, Code_Sabt)
        Me.Name = "Frm_HS_Sanad"
        Sabt_Order = "RowNumber, ID_SS"
        ' The line buttons under the grid, from the right as the form reads.
        MSH.Height -= 40
        CmdSNew = Line_Button("ثبت جديد", 0)
        CmdSMid = Line_Button("درج", 1)
        CmdSEdit = Line_Button("اصلاح", 2)
        CmdSDelete = Line_Button("حذف", 3)
    End Sub
    Private Function Line_Button(ByVal Text As String, ByVal i As Integer) As Button
        Line_Button = New Button With {.Text = Text, .Size = CmdNew.Size, .BackColor = CmdNew.BackColor, .FlatStyle = CmdNew.FlatStyle, .Enabled = False,
                                       .Location = New Point(MSH.Right - (i + 1) * (CmdNew.Width + 5) + 5, MSH.Bottom + 3), .Anchor = AnchorStyles.Top Or AnchorStyles.Right}
        Controls.Add(Line_Button)
    End Function

    ''' <summary>The grid the line dialog counts (DGW.RowCount) and shows again (SMA).</summary>
    Public ReadOnly Property DGW As ESH.Tools.ESHDataGridView
        Get
            Return MSH
        End Get
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        CmdSNew.Visible = CmdSave.Visible : CmdSMid.Visible = CmdSave.Visible
        CmdSEdit.Visible = CmdSave.Visible : CmdSDelete.Visible = CmdSave.Visible
        ' After the voucher's own load: its Mdl_Sanad_Level refuses a voucher marked open, this
        ' form's mark included.
        If CmdSave.Visible Then Mark_Open(Me, e)
    End Sub
    ''' <summary>
    ''' Keeps the HS_Open mark on the saved voucher the form has open: after New none is open; one
    ''' saved under another number has taken its mark along (HS_Open follows HS_Sanad.Code_S); one
    ''' loaded, or first saved here by the temporary save, is marked.
    ''' </summary>
    Private Sub Mark_Open(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click, cmdsSave.Click, CmdNew.Click
        If Code_Open > 0 And Code_Sanad = 0 Then
            Mdls_Sanad.HS_Sanad_Close(Me, Code_Open)
            Code_Open = 0
        ElseIf Code_Open > 0 Then
            If Not Mdls_Sanad.HS_Check_Sanad_Open(Me, Code_Open) Then Code_Open = Val(txtCode.Text)
        ElseIf Code_Sanad > 0 Then
            Code_Open = Code_Sanad
            Mdls_Sanad.HS_Sanad_Open(Me, Code_Open)
        End If
    End Sub
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        If Code_Open > 0 Then Mdls_Sanad.HS_Sanad_Close(Me, Code_Open)
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>The grid only shows the lines: they are entered through the line dialog.</summary>
    Protected Overrides Sub MSH_Edit_X()
    End Sub
    Public Overrides Sub MDL_Ob_ENTM()
        MyBase.MDL_Ob_ENTM()
        CmdSNew.Enabled = MSH.Enabled : CmdSMid.Enabled = MSH.Enabled
        CmdSEdit.Enabled = MSH.Enabled : CmdSDelete.Enabled = MSH.Enabled
    End Sub

    ''' <summary>
    ''' The line dialog on the staged lines: a new line at the end, one put at the current line's
    ''' place (the lines from there move down one), or the current line edited.
    ''' </summary>
    Private Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click, CmdSMid.Click, CmdSEdit.Click
        If sender.Enabled = False Or sender.Visible = False Then Exit Sub
        If sender IsNot CmdSNew And MSH.RowCount = 0 Then Exit Sub
        Dim frm As Object = New Frm_HS_Sabt_New
        frm.Meform = Me
        frm.Name_TMP_Data = Name_TMP_Data
        If sender Is CmdSMid Then
            frm.IsMid = True
            frm.isMid_Row = MSH.CurrentRowIndex + 1
        ElseIf sender Is CmdSEdit Then
            frm.IsNew = False
            frm.ID_SS_Tmp = Val(MSH.CurrentValue("ID_SS"))
        End If
        frm.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Frm_HS_Sanad_L's delete; the lines below the deleted one then move up a place, so that a
    ''' line's place stays its row in the grid (as the line dialog counts them).
    ''' </summary>
    Private Sub CmdSDelete_Row(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        Dim Row As Integer = MSH.CurrentRowIndex + 1, Count As Integer = MSH.RowCount
        CmdSDelete_Click(sender, e)
        If MSH.RowCount = Count Then Exit Sub
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@Row", SqlDbType.Int, Row)
        E_Data.ExecuteNonquery(Me, "Update " & Name_TMP_Data & " Set RowNumber = RowNumber - 1 Where RowNumber > @Row", CommandType.Text, P.Params)
    End Sub
End Class
