Imports System.Data.SqlClient
Imports ESH.Public.Basic
Imports ESH.Tools
Imports ESH.Public
Imports ESH.Public.Config
Imports ESH.Data
Imports ESH.Error
Imports ESH.Email
Imports ESH.SMS
Imports Sarresid.MdlsPoblic
Imports ESH.UserSetting
Imports ESH.Graphic
Imports ESH.HardLock

''' <summary>
''' Edits one User_Setting row. When TableCode is greater than zero the row is loaded and updated;
''' otherwise a new row is inserted. The permission checkboxes built at load are stored as encrypted
''' lists of codes separated by spaces.
''' </summary>
Public Class Frm_ST_User
    Public TableName As String
    ''' <summary>
    ''' Code_User of the row to edit, set before the form loads. L_data runs only when it is greater
    ''' than zero, and Empty resets it to 0.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Becomes True only after L_data finds a row. S_Data uses it to choose between UPDATE and
    ''' INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()
        InitializeComponent()
        Shobe_Load(Z_SH_Shobe)
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '------------------------------------
        ESH_User.Mdl_Lelvel_Local(cmbUser, True)
        ' This is the default level for a new user, and L_data overrides it. The stored level is
        ' SelectedIndex + 1, so index 3 is saved as 4.
        cmbUser.SelectedIndex = 3
        ' Each call scans its own range of Short_z_Obj indices, so each entry goes to at most one
        ' tab page. Indices 81–99 and 151–159 are not scanned by any call.
        Load_CheckBox(TP_Hesab, 1, 39)
        Load_CheckBox(TP_Khazane, 40, 80)
        Load_CheckBox(TP_Anbar, 100, 150)
        Load_CheckBox(TP_Modir, 160, 199)
        Load_CheckBox(TP_User, 200, 220)
        '------------------------------------
        If TableCode > 0 Then
            L_data()
        Else
            ' For a new user, the code box is filled from E_Data.Max_Data over Code_User of
            ' User_Setting.
            TextBox1.Text = E_Data.Max_Data(Me, "User_Setting", "Code_User", 1)
        End If
    End Sub
    ''' <summary>
    ''' j counts only the boxes actually created, so skipped entries leave no gaps. Boxes fill three
    ''' columns of ten, from right to left. For example, j = 13 gives Top = 15 + 3 × 28 × 1.2 =
    ''' 115.8, rounded to 116, in the second column. At j = 30 or more no Case matches, and the box
    ''' keeps its default position.
    ''' </summary>
    Private Sub Load_CheckBox(ByVal xTp As Object, ByVal xMin As Integer, ByVal xMax As Integer, Optional ByVal j As Integer = 0)
        Dim CHK As CheckBox

        For i As Integer = xMin To xMax
            ' This parses as (zName = vbNullString) = False, so entries with an empty name get no
            ' checkbox.
            If ESH_User.Short_z_Obj(i).zName = vbNullString = False Then
                CHK = New CheckBox
                xTp.Controls.Add(CHK)
                CHK.Tag = ESH_User.Short_z_Obj(i).zName
                ' "C" plus zID_Sc is the key that Load_Check looks up and that Save_Check strips
                ' with Mid(…, 2). The three places must stay in step.
                CHK.Name = "C" & ESH_User.Short_z_Obj(i).zID_Sc
                CHK.Text = ESH_User.Short_z_Obj(i).zCaption
                CHK.Height = 28
                ' Every page uses TP_Anbar's width, so all pages share column sizes. The result is
                ' rounded to an integer; for example, a width of 640 gives 200.
                CHK.Width = (TP_Anbar.Width - 40) / 3

                CHK.Font = New Font(CHK.Font.FontFamily, 10, System.Drawing.FontStyle.Bold)

                Select Case j
                    Case Is < 10
                        CHK.Top = 15 + (j * CHK.Height * 1.2)
                        CHK.Left = TP_Anbar.Width - CHK.Width - 10
                    Case Is < 20
                        CHK.Top = 15 + ((j - 10) * CHK.Height * 1.2)
                        CHK.Left = TP_Anbar.Width - (CHK.Width * 2) - 20
                    Case Is < 30
                        CHK.Top = 15 + ((j - 20) * CHK.Height * 1.2)
                        CHK.Left = TP_Anbar.Width - (CHK.Width * 3) - 30
                End Select
                j = j + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resetting TableCode and EditMode makes the next save an INSERT.
    ''' </summary>
    Public Sub Empty()
        TextBox1.Clear()
        TextBox2.Clear()
        txtPass.Clear()
        txtPass2.Clear()
        cmbUser.Items.Clear()
        PicBox.Image = Nothing
        TableCode = 0
        EditMode = False
    End Sub
    Public Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler is Public and may be called directly. This check keeps a hidden or disabled
        ' button from saving.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then
            Exit Sub
        End If

        '------------------------------------
        If TextBox1.Text = vbNullString Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If
        If TextBox2.Text = vbNullString Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If
        If txtPass.Text = vbNullString Then
            E_Error.EmptyError(txtPass, Label5.Text, "")
            Exit Sub
        End If

        ' Both password boxes must match. On a mismatch a message is shown and focus returns to
        ' txtPass.
        If txtPass.Text <> txtPass2.Text Then
            E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد")
            Focus_(txtPass)
            Exit Sub
        End If

        '------------------------------------

        If Z_SH_Shobe.Check_Validate = False Then
            Exit Sub
        End If
        '------------------------------------
        If S_Data() Then
            ' If the saved row belongs to the logged-in user, Mdl_UserCheck runs again with the
            ' new password.
            If ESH_User.z_User.Code_User = Val(TextBox1.Text) Then
                Mdl_UserCheck(Me, Company_Code, Dore_Code, ESH_User.z_User.Code_User, txtPass.Text, False)
            End If
            Empty()
            ' Setting DialogResult on a modal form closes it, and tells the caller that a row was
            ' saved.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Focus_(TextBox1)
        End If
    End Sub
    Public Sub L_data()
        ' Any error below jumps to L0, which reports it through Error_Box.
        On Error GoTo L0
        Dim Data_Set As New DataSet
        If Not E_Data.Open_Data(Me, Data_Set, "Select * from User_Setting Where Code_User = '" & TableCode & "'", Nothing, "DB") Then Exit Sub
        Dim dr As DataTable = Data_Set.Tables(0)
        If dr.Rows.Count = 0 Then Exit Sub
        EditMode = True

        ' Columns 0 and 1 are read by position as the code and the name. S_Data's INSERT writes
        ' them in that same order.
        TextBox1.Text = dr.Rows(0)(0).ToString
        TextBox2.Text = dr.Rows(0)(1).ToString
        ' ID_S holds the password encrypted with Encript_Pass. Copying it into both boxes lets an
        ' unchanged save pass the match check.
        txtPass.Text = ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("ID_S").ToString, MdlsLock.Encript_Pass)
        txtPass2.Text = txtPass.Text
        ' LVU stores the index plus one, so a stored "4" selects index 3.
        cmbUser.SelectedIndex = Val(ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("LVU").ToString, MdlsLock.Encript_Level)) - 1
        PicBox.Image = Mdl_PicLoading(Data_Set.Tables(0).Rows(0).Item("PIC_User"))
        ' Each of these columns decrypts to a list of checkbox codes separated by spaces.
        Load_Check(TP_Anbar, ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("EN_A").ToString, MdlsLock.Encript_Level))
        Load_Check(TP_Hesab, ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("EN_H").ToString, MdlsLock.Encript_Level))
        Load_Check(TP_Khazane, ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("EN_K").ToString, MdlsLock.Encript_Level))
        Load_Check(TP_Modir, ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("EN_M").ToString, MdlsLock.Encript_Level))
        Load_Check(TP_User, ESH_Public.Mdl_DecryptStr(dr.Rows(0).Item("PLW").ToString, MdlsLock.Encript_Level))
        Z_SH_Shobe.z_ID = ESH_Public.Null_Load(dr.Rows(0).Item("Code_Shobe"))

        dr = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' Reads Checked on every control of the page through late binding. Each checked name, minus
    ''' its leading "C", is added with a trailing space. For example, C12 and C15 checked give "12
    ''' 15 ".
    ''' </summary>
    Private Function Save_Check(ByVal xTP As Object)
        Dim Co As String = vbNullString

        For j = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(j).Checked = True Then
                Co = Co & Mid(xTP.Controls.Item(j).Name, 2) & " "
            End If
        Next
        Return Co
    End Function
    Private Sub Load_Check(ByVal xTP As Object, ByVal xSTR As String)
        On Error Resume Next
        Dim j As String = Nothing
        ' Trim drops the trailing space written by Save_Check. If a code has no matching control,
        ' the lookup fails, and On Error Resume Next skips it; this also covers the single empty
        ' element from an empty list.
        Dim Z() As String = Split(Trim(xSTR), " ")
        For i As Integer = LBound(Z) To UBound(Z)
            xTP.controls.Item("C" & Z(i)).Checked = True
        Next
    End Sub

    Private Function S_Data() As Boolean
        Dim LVU As String = ESH_Public.Mdl_EncryptStr((cmbUser.SelectedIndex) + 1, MdlsLock.Encript_Level)
        Dim En_H As String = ESH_Public.Mdl_EncryptStr(Save_Check(TP_Hesab), MdlsLock.Encript_Level)
        Dim En_A As String = ESH_Public.Mdl_EncryptStr(Save_Check(TP_Anbar), MdlsLock.Encript_Level)
        Dim En_K As String = ESH_Public.Mdl_EncryptStr(Save_Check(TP_Khazane), MdlsLock.Encript_Level)
        Dim En_M As String = ESH_Public.Mdl_EncryptStr(Save_Check(TP_Modir), MdlsLock.Encript_Level)
        Dim En_Mo As String = ESH_Public.Mdl_EncryptStr(Save_Check(TP_User), MdlsLock.Encript_Level)
        On Error GoTo L0
        Dim sql As String = ""
        Dim xpass As String = ESH_Public.Mdl_EncryptStr(txtPass.Text, MdlsLock.Encript_Pass)
        ' The literal text "Null" is written into the SQL when no Z_SH_Shobe id is set, so
        ' Code_Shobe is stored as NULL.
        Dim j As String = "Null"
        If Z_SH_Shobe.z_ID > 0 Then
            j = Val(Z_SH_Shobe.z_ID)
        End If
        If EditMode = True Then
            ' The Pass column receives Mdl_EncryptStr(MeDate, Now); the user's password goes into
            ' ID_S. The WHERE clause uses the original TableCode, so the code itself can be
            ' changed.
            sql = "Update User_Setting Set " & _
                "Code_User = " & Val(TextBox1.Text) & _
                ",Name_User ='" & TextBox2.Text.Trim.Replace("'", "''") & _
                "',Pass='" & ESH_Public.Mdl_EncryptStr(MeDate, Now) & _
                "',ID_S ='" & xpass & _
                "',LVU ='" & LVU & _
                "',En_H ='" & En_H & _
                "',En_A ='" & En_A & _
                "',En_K ='" & En_K & _
                "',En_M ='" & En_M & _
                "',PLW ='" & En_Mo & _
             "',Code_Shobe = " & j & _
             " Where Code_User = " & TableCode
        Else
            ' The INSERT names no columns and relies on table order: code, name, Pass, ID_S, En_H,
            ' En_A, En_K, PLW, LVU, a NULL column, En_M, Code_Shobe. Any change to the table must
            ' keep this order.
            sql = "Insert into User_Setting values(" & _
              Val(TextBox1.Text) & ",'" & _
              TextBox2.Text.Trim().Replace("'", "''") & "','" & _
              ESH_Public.Mdl_EncryptStr(MeDate, Now) & "','" & _
              xpass & "','" & _
              En_H & "','" & _
              En_A & "','" & _
              En_K & "','" & _
              En_Mo & "','" & _
              LVU & "',Null,'" & _
              En_M & "'," & _
              j & ")"
        End If

        If E_Data.Sql_Command(Me, sql, True, "", Nothing) Then
            ' The picture is stored in a separate call after the row exists, keyed by the code in
            ' TextBox1.
            If PicBox.Image Is Nothing = False Then
                MDL_SaveImage(Me, Val(TextBox1.Text), PicBox.Image, "User_Setting", "Code_User", "PIC_User")
            End If
            Return True
        Else
            Return False
        End If
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
        ' Nothing converts to False in a Boolean function, so CmdSave_Click treats an error as a
        ' failed save.
        Return Nothing

    End Function
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox2.KeyPress, _
                TextBox1.KeyPress, _
                cmbUser.KeyPress, _
                txtPass.KeyPress, _
                txtPass2.KeyPress, _
                Z_SH_Shobe.Z_KeyLost
        ' Only TextBox1 has its keys passed through MDL_Num_Adad.
        Select Case sender.Name
            Case TextBox1.Name
                MDL_Num_Adad(e, "")
        End Select
        ' Pressing Enter moves focus along the entry chain and ends on CmdSave.
        If e.KeyChar = ChrW(13) Then
            Select Case sender.Name
                Case TextBox1.Name : Focus_(TextBox2)
                Case TextBox2.Name : Focus_(cmbUser)
                Case cmbUser.Name : Focus_(txtPass)
                Case txtPass.Name : Focus_(txtPass2)
                Case txtPass2.Name : Focus_(Z_SH_Shobe)
                Case Z_SH_Shobe.Name : Focus_(CmdSave)
            End Select
        End If
    End Sub
    Private Sub PicBox_DoubleClick(sender As Object, e As EventArgs) Handles PicBox.DoubleClick
        Dim openfile As New OpenFileDialog()
        openfile.Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.ICO)|*.BMP;*.JPG;*.GIF;*.ICO"
        openfile.FilterIndex = 1
        openfile.RestoreDirectory = True
        If openfile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The chosen file becomes PicBox's picture, which S_Data saves through MDL_SaveImage
            ' when PicBox.Image is not Nothing.
            PicBox.ImageLocation = openfile.FileName
        End If
    End Sub
End Class
