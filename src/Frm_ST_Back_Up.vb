' Lets the user back up the database of one period of the current company to a file. On load,
' L_Data decides from the server and client flags whether saving and path editing are allowed,
' then fills the period list. Selecting a period fills Back_Db_Name and a default target path.
' Save passes both to ESH_Back.Back_Data. The save dialog object also holds the initial directory
' that the selection handler compares against.
Imports ESH.Public

Public Class Frm_ST_Back_Up
    Public TableCode
    Public TableName
    ''' <summary>
    ''' Period codes in the same order as cmbDore items, so a combo index maps straight to its code.
    ''' </summary>
    Private Dore_List() As String
    Private CMD As New System.Windows.Forms.SaveFileDialog
    Private Back_Db_Name As String


    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "پشتيبانگيري از اطلاعات"
        L_Data()
    End Sub
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Guards against running when L_Data has disabled saving, e.g. a non-server client with
        ' encrypted backup.
        If Me.CmdSave.Visible = False Or Me.CmdSave.Enabled = False Then Exit Sub
        ESH_Public.Mdl_Wait(Me, "در حال پشتيبانگيري...")
        ESH_Back.Back_Data(Me, Back_Db_Name, Me.txtDir.Text, True)
        ESH_Public.Mdl_Wait_Remove(Me)
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDir.KeyPress, cmbDore.KeyPress
        ' Enter moves focus from the period list to the path box, then to the save button.
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.name
            Case Is = Me.cmbDore.Name
                Focus_(Me.txtDir)
            Case Is = Me.txtDir.Name
                Focus_(Me.CmdSave)
        End Select
    End Sub
    Private Sub L_Data()
        CmdSave.Enabled = True
        If ESH_Back.Back_Client = False And ESH_SData.IS_Server = False Then
            E_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", 1, "", 0)
            CmdSave.Enabled = False
            Exit Sub
        End If
        If Not ESH_SData.IS_Server Then
            CmdSelect.Enabled = False
            txtDir.Enabled = False
            ' A non-server client cannot back up when encryption is on; otherwise it only warns
            ' that the path is used on the server.
            If ESH_Back.Back_UP_Enc Then
                E_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", 1, "", 0)
                CmdSave.Enabled = False
            Else
                E_Error.MDL_MsgBox("مسير پشتيبانگيري فقط در سرور قابل تغيير است" & vbCrLf & "در صورت صحيح بودن مسير در سرور،  فايل پشتيبان در سرور ذخيره مي شود", 0, "", 0)
            End If
        End If
        ' Must be set before the list is filled, because the selection handler compares against
        ' it.
        CMD.InitialDirectory = ESH_Back.Back_UP_Dir
        cmbDore.Items.Clear()
        Dim dt As New DataSet
        If Not ESH_SData.Open_Data(Me, dt, "Select Name_Dore,Code_Dore From E_Dore Where Code_Comp=" & Company_Code, Nothing, "DB") Then Exit Sub
        With dt.Tables(0)
            If .Rows.Count = 0 Then Exit Sub
            ReDim Dore_List(.Rows.Count - 1)
            For i As Integer = 0 To .Rows.Count - 1
                cmbDore.Items.Add(.Rows(i).Item("Name_Dore"))
                ' The code is stored before SelectedIndex is set, since setting it fires
                ' cmbDore_SelectedIndexChanged, which reads Dore_List(i).
                Dore_List(i) = .Rows(i).Item("Code_Dore")
                If CDbl(Dore_List(i)) = Dore_Code Then cmbDore.SelectedIndex = i
            Next
        End With
        ' Falls back to the first period when none matches Dore_Code. An empty table left the list
        ' and path empty.
        If cmbDore.SelectedIndex < 0 Then cmbDore.SelectedIndex = 0
    End Sub
    Private Function Name_Dore_Back() As String
        Dim Noe_File As String = ".BAK"
        If ESH_Back.Back_UP_Enc Then Noe_File = ".EBF"
        ' Hour and minute are not zero-padded, so 9:05 gives "_9-5".
        Return Replace(Back_Db_Name, "/", "_") _
            & "(" & Replace(MeDate, "/", "-") & "_" & Now.Hour & "-" & Now.Minute & ")"
    End Function
    Private Function Name_Dore_Dir() As String
        ' For company 3 and period code 12 this gives Back_UP_Dir & "3\12\".
        Return ESH_Back.Back_UP_Dir & Company_Code & "\" & Dore_List(cmbDore.SelectedIndex) & "\"
    End Function
    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        On Error GoTo L0
        Dim FileName = Name_Dore_Back()
        CMD.CreatePrompt = False
        CMD.CheckFileExists = False
        CMD.CheckPathExists = True
        CMD.OverwritePrompt = True
        CMD.FileName = ESH_Back.Back_UP_Dir & FileName
        CMD.Filter = "Sytetia BackUp File|*.*"
        CMD.Title = "پشتيبانگيري از اطلاعات"
        ' Switches to English input for the dialog and back to Farsi after it. The error path only
        ' resets the mouse pointer.
        Mdl_Chang_Lang(Zen_Noe_Lang.z_English)
        Dim Res = CMD.ShowDialog(Me)
        If Res = Windows.Forms.DialogResult.OK Then
            txtDir.Text = CMD.FileName
        End If
        Mdl_Chang_Lang(Zen_Noe_Lang.z_Farsi)
        Exit Sub
L0:     Mdl_Mouse_Pointer(0)
    End Sub

    Private Sub cmbDore_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDore.SelectedIndexChanged
        Dim Temp_Dir As String = Nothing
        ' For company 3 and period 12 this gives "EHS_Maly_3_12".
        Back_Db_Name = "EHS_Maly_" & Company_Code & "_" & Dore_List(cmbDore.SelectedIndex)
        Temp_Dir = CMD.InitialDirectory
        ' The per-period subfolder is used only when the sub-folder option is on and the dialog's
        ' directory is still the default backup directory.
        If ESH_Back.Back_UP_Sub And CMD.InitialDirectory = ESH_Back.Back_UP_Dir Then Temp_Dir = Name_Dore_Dir()

        txtDir.Text = Temp_Dir & Name_Dore_Back()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MDL_Form_Load(Me, Frm_ST_Back_UP_Setting, Nothing, Nothing, True, True)
    End Sub
End Class
