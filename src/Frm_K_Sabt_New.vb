''' <summary>
''' A dialog for entering one item, made of an account, a Z_Sarfasl1 entry, two Z_Select values, an
''' amount and a description, that hands its result back through the shared K_Sabt object. When
''' IsNew is False, loading copies K_Sabt into the controls. Otherwise the caller's tmp_Price and
''' tmp_Matn prefill the amount and description. Pressing Enter moves focus from field to field
''' toward the save button. Saving checks the inputs, clears K_Sabt, writes the form values into it,
''' records the description for autocomplete and closes with DialogResult Yes.
''' </summary>
Public Class Frm_K_Sabt_New
    Inherits ESH.Tools.Form
    Public TableCode As Long
    Public IsMid As Boolean = False
    Public IsNew As Boolean = True
    Public RowNnm As Long
    Public ID_SS_Tmp As Long
    Public isMid_Row As Long
    Public Meform As Object
    Public tmp_Price As Double
    Public tmp_Matn As String

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        txtSharh.AutoCompleteCustomSource = mdls_Khazaneh.K_Sharh_Sabt

        ' These run before L_Data, so when editing, the loaded record's amount and description
        ' replace them.
        Price_Bed.z_Price = tmp_Price
        txtSharh.Text = tmp_Matn


        If Not IsNew Then
            L_Data()
        End If

    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Ignores clicks while the button is hidden or disabled.
        If Not CmdSave.Visible Or Not CmdSave.Enabled Then Exit Sub

        If Z_Hesab1.Text = Nothing Then
            E_Error.EmptyError(Z_Hesab1, Z_Hesab1.z_Caption, "")
            Exit Sub
        ElseIf Z_Sarfasl1.IS_Sarfasl_Ejbar(True) = False Then
            Exit Sub
        ElseIf Price_Bed.z_Price = 0 Then
            E_Error.EmptyError(Price_Bed, "مبلغ ", "")
            Exit Sub
        ElseIf txtSharh.Text = Nothing Then
            E_Error.EmptyError(txtSharh, "شرح ثبت ", "")
            Exit Sub
        End If
        Call S_Data()
    End Sub

    Private Sub Price_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Price_Bed.Z_Change
        Label1.Text = Price_Bed.z_Horof
    End Sub

    Private Sub TextBox_Press(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Price_Bed.Z_KeyLost, txtSharh.KeyPress, Z_Sarfasl1.Z_KeyLost, Z_Hesab1.Z_KeyLost, Z_Select2.Z_KeyLost, Z_Select1.Z_KeyLost
        ' In an empty description, "+" is swallowed and the most recently added description is
        ' filled in instead.
        If sender.Name = txtSharh.Name And txtSharh.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If K_Sharh_Sabt.Count > 0 Then
                txtSharh.Text = K_Sharh_Sabt(K_Sharh_Sabt.Count - 1)
            End If
        End If

        ' Only Enter goes on; the amount field keeps focus until its price is positive.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.NAME
            Case Z_Hesab1.Name
                Z_Sarfasl1.Focus()
            Case Z_Sarfasl1.Name
                Price_Bed.Focus()
            Case Price_Bed.Name
                If Price_Bed.z_Price > 0 Then
                    txtSharh.Focus()
                End If
            Case Z_Select1.Name
                If MDL_IS_Hazineh(Me) Then
                    Z_Select2.Focus()
                Else
                    CmdSave.Focus()
                End If
            Case Z_Select2.Name
                CmdSave.Focus()
        End Select
    End Sub

    Private Sub txtSharh_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSharh.KeyUp
        ' Enter in a non-empty description goes to Z_Select1 or Z_Select2, depending on the module
        ' checks, or to save.
        If e.KeyCode <> Keys.Enter OrElse txtSharh.Text = "" Then Exit Sub

        If MDL_IS_Project(Me) Then
            Z_Select1.Focus()
        ElseIf MDL_IS_Hazineh(Me) Then
            Z_Select2.Focus()
        Else
            CmdSave.Focus()
        End If

    End Sub

    Private Sub L_Data()
        Z_Hesab1.z_ID = K_Sabt.Code_H
        Z_Sarfasl1.z_ID = K_Sabt.Sarfasl
        Z_Select1.z_ID = K_Sabt.Peoject
        Z_Select2.z_ID = K_Sabt.Hazine
        Price_Bed.z_Price = K_Sabt.Price
        txtSharh.Text = K_Sabt.Sharh
        TableCode = K_Sabt.ID
        ' K_Sabt is emptied after loading; TableCode keeps its ID so S_Data can write it back.
        K_Sabt.Clear()
    End Sub
    Private Function S_Data() As Boolean
        K_Sabt.Clear()
        K_Sabt.Code_H = Z_Hesab1.z_ID
        ' An empty Z_Sarfasl1 leaves Sarfasl as Clear set it, and Val gives 0 for text that is not
        ' numeric.
        If Z_Sarfasl1.Text <> "" Then K_Sabt.Sarfasl = Val(Z_Sarfasl1.z_ID)
        K_Sabt.Peoject = Val(Z_Select1.z_ID)
        K_Sabt.Hazine = Val(Z_Select2.z_ID)
        K_Sabt.Price = Price_Bed.z_Price
        K_Sabt.Sharh = txtSharh.Text.Trim
        K_Sabt.ID = TableCode

        ' The untrimmed text is stored for "+" recall and autocomplete, and the Yes result tells
        ' the caller to read K_Sabt.
        K_Sharh_Sabt.Add(txtSharh.Text)
        txtSharh.AutoCompleteCustomSource = K_Sharh_Sabt
        DialogResult = Windows.Forms.DialogResult.Yes

    End Function

End Class
