' Edits a set of description texts and type colors. On load, L_data fills sixteen text boxes from
' the first K_Setting row and colors the swatches tagged "..." on TabPage5 from K_Noe. Clicking a
' control that has a Tag appends that Tag to the text box most recently entered, which the Enter
' and Leave handlers track in xObj. The color handler recolors a swatch through a ColorDialog.
' CmdSave runs S_Data, which sends one batch of UPDATE statements and, on success, logs the edit
' and sets DialogResult to Yes.
Imports ESH.Error
Public Class Frm_K_Setting

    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set to True by L_data only when K_Setting returned at least one row.
    ''' </summary>
    Private EditMode As Boolean = False
    ''' <summary>
    ''' The text box that LBL_Click appends to. It is set on Enter and cleared on Leave, so it is
    ''' Nothing whenever no description box has focus.
    ''' </summary>
    Private xObj As TextBox = Nothing

    Private Sub FrmClosing(ByVal sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        L_data()

        ' Same scan on three tab pages: each direct child whose Tag is set gets LBL_Click, so
        ' clicking it inserts that Tag into the current text box.
        For i As Int32 = 0 To Me.TabPage1.Controls.Count - 1
            If Me.TabPage1.Controls(i).Tag <> Nothing Then
                AddHandler Me.TabPage1.Controls(i).Click, AddressOf LBL_Click
            End If
        Next

        For i As Int32 = 0 To Me.TabPage2.Controls.Count - 1
            If Me.TabPage2.Controls(i).Tag <> Nothing Then
                AddHandler Me.TabPage2.Controls(i).Click, AddressOf LBL_Click
            End If
        Next

        For i As Int32 = 0 To Me.TabPage3.Controls.Count - 1
            If Me.TabPage3.Controls(i).Tag <> Nothing Then
                AddHandler Me.TabPage3.Controls(i).Click, AddressOf LBL_Click
            End If
        Next
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click 'ذخيره اطلاعات 
        ' The guard also stops the save when the method is called directly while the button is
        ' hidden or disabled. If S_Data fails, DialogResult is left unchanged and the form stays
        ' open.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If S_Data() = False Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Public Sub L_data()
        On Error GoTo EL
        Dim Dt As New DataSet, Fi_Name As String = Nothing
        If E_Data.Open_Data(Me, Dt, "Select * from K_Setting ", Nothing, "DB") = False Then Exit Sub
        With Dt.Tables("DB")
            ' With no settings row the boxes stay empty, EditMode stays False, and the swatch
            ' colors are not loaded because the loop below is skipped.
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True
            ' Each column is looked up by the control's Name, so a text box's Name must match its
            ' K_Setting column exactly; a mismatch throws and jumps to EL.
            Me.Sharh_C_Sodor.Text = .Rows(0)(Me.Sharh_C_Sodor.Name).ToString
            Me.Sharh_C_Barghasht.Text = .Rows(0)(Me.Sharh_C_Barghasht.Name).ToString
            Me.Sharh_C_Mafghod.Text = .Rows(0)(Me.Sharh_C_Mafghod.Name).ToString
            Me.Sharh_C_Ebtal.Text = .Rows(0)(Me.Sharh_C_Ebtal.Name).ToString
            Me.Sharh_C_Pass.Text = .Rows(0)(Me.Sharh_C_Pass.Name).ToString
            Me.Sharh_D_Naghd.Text = .Rows(0)(Me.Sharh_D_Naghd.Name).ToString
            Me.Sharh_P_Naghd.Text = .Rows(0)(Me.Sharh_P_Naghd.Name).ToString
            Me.Sharh_VR_Fish.Text = .Rows(0)(Me.Sharh_VR_Fish.Name).ToString
            Me.Sharh_V_Barghasht.Text = .Rows(0)(Me.Sharh_V_Barghasht.Name).ToString
            Me.Sharh_V_Daryaft.Text = .Rows(0)(Me.Sharh_V_Daryaft.Name).ToString
            Me.Sharh_V_Hesab.Text = .Rows(0)(Me.Sharh_V_Hesab.Name).ToString
            Me.Sharh_V_Kharj.Text = .Rows(0)(Me.Sharh_V_Kharj.Name).ToString
            Me.Sharh_V_Mafghod.Text = .Rows(0)(Me.Sharh_V_Mafghod.Name).ToString
            Me.Sharh_V_Vosol.Text = .Rows(0)(Me.Sharh_V_Vosol.Name).ToString
            Me.Sharh_P_Posht.Text = .Rows(0)(Me.Sharh_P_Posht.Name).ToString
            Me.Sharh_I_Internet.Text = .Rows(0)(Me.Sharh_I_Internet.Name).ToString

            For i As Int32 = 0 To Me.TabPage5.Controls.Count - 1
                ' Swatches are named with a two-character prefix and a K_Noe code. For example,
                ' "C_113" gives Mid(...,3) = "113" and Val = 113. That row's Color_K_Noe is
                ' converted from a Win32 value to BackColor, and Fi_Name is written into the label
                ' named "L_113".
                If Me.TabPage5.Controls(i).Tag = "..." Then
                    Me.TabPage5.Controls(i).BackColor() = _
                        Drawing.ColorTranslator.FromWin32(CType(E_Data.Find_Dual_Data(Me, "Select Color_K_Noe,Name_K_Noe From K_Noe Where Code_K_Noe =" & Val(Mid(Me.TabPage5.Controls(i).Name, 3)), Fi_Name, Nothing, Nothing, Nothing, Nothing, Nothing), Integer))
                    Me.TabPage5.Controls("L_" & Val(Mid(Me.TabPage5.Controls(i).Name, 3)).ToString).Text = Fi_Name
                End If
            Next

        End With : Dt = Nothing
        Exit Sub
EL:
        ' Any error while loading is reported with the method name and the form caption, and the
        ' rest of the load is abandoned.
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo EL
        Dim Str_Sql As String = "" : Dim Str_Sql_1 As String = ""
        ' The statement has no WHERE clause, so every row of K_Setting receives these values.
        ' Column names come from the control names, matching L_data.
        Str_Sql = " Update K_Setting Set "
        ' Text is trimmed and each single quote is doubled. For example, "Ali's" becomes 'Ali''s',
        ' so the value stays inside its SQL literal.
        Str_Sql &= Me.Sharh_C_Sodor.Name & " = '" & Me.Sharh_C_Sodor.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_C_Barghasht.Name & " = '" & Me.Sharh_C_Barghasht.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_C_Mafghod.Name & " = '" & Me.Sharh_C_Mafghod.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_C_Ebtal.Name & " = '" & Me.Sharh_C_Ebtal.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_C_Pass.Name & " = '" & Me.Sharh_C_Pass.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_D_Naghd.Name & " = '" & Me.Sharh_D_Naghd.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_P_Naghd.Name & " = '" & Me.Sharh_P_Naghd.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_VR_Fish.Name & " = '" & Me.Sharh_VR_Fish.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Barghasht.Name & " = '" & Me.Sharh_V_Barghasht.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Daryaft.Name & " = '" & Me.Sharh_V_Daryaft.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Hesab.Name & " = '" & Me.Sharh_V_Hesab.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Kharj.Name & " = '" & Me.Sharh_V_Kharj.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Mafghod.Name & " = '" & Me.Sharh_V_Mafghod.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_V_Vosol.Name & " = '" & Me.Sharh_V_Vosol.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_P_Posht.Name & " = '" & Me.Sharh_P_Posht.Text.Trim.Replace("'", "''") & "'"
        Str_Sql &= "," & Me.Sharh_I_Internet.Name & " = '" & Me.Sharh_I_Internet.Text.Trim.Replace("'", "''") & "'"

        ' Swatch colors are saved by the same name-to-code rule as in L_data, one UPDATE per
        ' swatch tagged "...", each ending in ";".
        For i As Int32 = 0 To Me.TabPage5.Controls.Count - 1
            If Me.TabPage5.Controls(i).Tag = "..." Then
                Str_Sql_1 &= " Update K_Noe Set Color_K_Noe = " & Drawing.ColorTranslator.ToWin32(Me.TabPage5.Controls(i).BackColor) & " Where Code_K_Noe =" & Val(Mid(Me.TabPage5.Controls(i).Name, 3)) & " ;" & vbCrLf
            End If
        Next

        ' These extra updates copy C_113's color to codes 123 and 133, and C_114's color to codes
        ' 124 and 134.
        Str_Sql_1 &= " Update K_Noe Set Color_K_Noe = " & Drawing.ColorTranslator.ToWin32(Me.C_113.BackColor) & " Where Code_K_Noe = 123 ;" & vbCrLf
        Str_Sql_1 &= " Update K_Noe Set Color_K_Noe = " & Drawing.ColorTranslator.ToWin32(Me.C_114.BackColor) & " Where Code_K_Noe = 124 ;" & vbCrLf
        Str_Sql_1 &= " Update K_Noe Set Color_K_Noe = " & Drawing.ColorTranslator.ToWin32(Me.C_113.BackColor) & " Where Code_K_Noe = 133 ;" & vbCrLf
        Str_Sql_1 &= " Update K_Noe Set Color_K_Noe = " & Drawing.ColorTranslator.ToWin32(Me.C_114.BackColor) & " Where Code_K_Noe = 134 ;" & vbCrLf

        ' Settings and colors are sent together as one command text. If Sql_Command returns False,
        ' the function ends with its default result, False.
        If E_Data.Sql_Command(Me, Str_Sql & vbCrLf & Str_Sql_1) = False Then Exit Function
        ' The edit is logged only after the command has succeeded.
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Edit_Setting, 0, Me.Text)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
' This handler is reached only through an error, because the success path returns before it. After
' the error is reported, the function returns False, so CmdSave_Click does not close the form.
EL:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True)
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Sharh_C_Sodor.KeyPress, Sharh_C_Pass.KeyPress, Sharh_C_Barghasht.KeyPress, Sharh_C_Mafghod.KeyPress, Sharh_C_Ebtal.KeyPress, Sharh_P_Naghd.KeyPress, Sharh_D_Naghd.KeyPress, Sharh_VR_Fish.KeyPress, Sharh_V_Barghasht.KeyPress, Sharh_V_Daryaft.KeyPress, Sharh_V_Hesab.KeyPress, Sharh_V_Kharj.KeyPress, Sharh_V_Mafghod.KeyPress, Sharh_V_Vosol.KeyPress, Sharh_P_Posht.KeyPress, Sharh_I_Internet.KeyPress
        'اينتر را تبديل به تب مي كند
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves focus along a fixed order that is not the alphabetical order of the
            ' names. Sharh_C_Ebtal switches to TabPage2, Sharh_I_Internet switches to TabPage3,
            ' and Sharh_V_Kharj ends on CmdSave. Names not listed here do nothing.
            Select Case sender.Name
                Case Sharh_C_Sodor.Name
                    Sharh_C_Pass.Focus()
                Case Sharh_C_Pass.Name
                    Sharh_C_Barghasht.Focus()
                Case Sharh_C_Barghasht.Name
                    Sharh_C_Mafghod.Focus()
                Case Sharh_C_Mafghod.Name
                    Sharh_C_Ebtal.Focus()
                Case Sharh_C_Ebtal.Name
                    Me.TabControl1.SelectedTab = Me.TabPage2
                    Sharh_P_Naghd.Focus()
                Case Sharh_P_Naghd.Name
                    Sharh_D_Naghd.Focus()
                Case Sharh_D_Naghd.Name
                    Sharh_VR_Fish.Focus()
                Case Sharh_VR_Fish.Name
                    Sharh_P_Posht.Focus()
                Case Sharh_P_Posht.Name
                    Sharh_I_Internet.Focus()
                Case Sharh_I_Internet.Name
                    Me.TabControl1.SelectedTab = Me.TabPage3
                    Sharh_V_Daryaft.Focus()
                Case Sharh_V_Daryaft.Name
                    Sharh_V_Vosol.Focus()
                Case Sharh_V_Vosol.Name
                    Sharh_V_Barghasht.Focus()
                Case Sharh_V_Barghasht.Name
                    Sharh_V_Mafghod.Focus()
                Case Sharh_V_Mafghod.Name
                    Sharh_V_Hesab.Focus()
                Case Sharh_V_Hesab.Name
                    Sharh_V_Kharj.Focus()
                Case Sharh_V_Kharj.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub

    Private Sub VcmdColor5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C_1.Click, C_3.Click, C_5.Click, C_10.Click, C_11.Click, C_13.Click, C_14.Click, C_103.Click, C_105.Click, C_110.Click, C_111.Click, C_113.Click, C_114.Click, C_120.Click, C_130.Click
        Dim xColorDB As New ColorDialog
        ' The dialog opens at the swatch's current color. The chosen Color becomes the swatch's
        ' BackColor, which S_Data writes back to K_Noe.
        xColorDB.Color = CType(sender.BackColor, Drawing.Color)
        xColorDB.FullOpen = True
        xColorDB.ShowDialog(Me)
        sender.BackColor = xColorDB.Color
    End Sub

    Private Sub LBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' If clicking the tagged control takes focus from the text box, Leave has already cleared
        ' xObj and nothing is inserted.
        If xObj Is Nothing Then Exit Sub
        xObj.Text &= sender.tag
        ' The caret moves to the end of the new text only when Focus_ returns True.
        If Focus_(xObj) Then xObj.SelectionStart = xObj.Text.Length
    End Sub

    ''' <summary>
    ''' Sharh_C_Sodor handles both GotFocus and Enter. Each event stores the same sender, so the
    ''' duplicate is harmless.
    ''' </summary>
    Private Sub txt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sharh_C_Sodor.GotFocus, Sharh_C_Sodor.Enter, Sharh_C_Pass.Enter, Sharh_C_Barghasht.Enter, Sharh_C_Mafghod.Enter, Sharh_C_Ebtal.Enter, Sharh_P_Naghd.Enter, Sharh_D_Naghd.Enter, Sharh_VR_Fish.Enter, Sharh_V_Barghasht.Enter, Sharh_V_Daryaft.Enter, Sharh_V_Hesab.Enter, Sharh_V_Kharj.Enter, Sharh_V_Mafghod.Enter, Sharh_V_Vosol.Enter, Sharh_P_Posht.Enter, Sharh_I_Internet.Enter
        xObj = CType(sender, Windows.Forms.TextBox)
    End Sub

    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sharh_C_Sodor.LostFocus, Sharh_C_Sodor.Leave, Sharh_C_Pass.Leave, Sharh_C_Barghasht.Leave, Sharh_C_Mafghod.Leave, Sharh_C_Ebtal.Leave, Sharh_P_Naghd.Leave, Sharh_D_Naghd.Leave, Sharh_VR_Fish.Leave, Sharh_V_Barghasht.Leave, Sharh_V_Daryaft.Leave, Sharh_V_Hesab.Leave, Sharh_V_Kharj.Leave, Sharh_V_Mafghod.Leave, Sharh_V_Vosol.Leave, Sharh_P_Posht.Leave, Sharh_I_Internet.Leave
        ' Clearing xObj here stops Tag clicks from editing a box the user has already left.
        xObj = Nothing
    End Sub

End Class
