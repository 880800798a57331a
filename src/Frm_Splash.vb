' Runs the program's startup as a fade-in splash followed by a staged load, then serves as the
' login form. Timer1 raises the opacity and then hands off to Timer_Load. Each Timer_Load tick
' runs one numbered step of Load_Main through ID_Order, and any failed step ends the process. Step
' 8 can log in directly from command-line fields. Step 9 slides in the login panel and fills the
' cascading group, company and period lists that cmdOK_Click reads. The Boolean constructor reuses
' the form as a login only, with the progress display hidden.
Imports System.Threading
Public NotInheritable Class Frm_Splash
    Public ErrTry As Int32
    Dim Is_Not_First As Boolean
    ''' <summary>
    ''' Index of the next Load_Main step; each scheduled step adds one to it.
    ''' </summary>
    Dim ID_Order As Int32

    Public Sub New()
        InitializeComponent()
        AddHandler ESH_Public.User_Log_Event, AddressOf MdlUser.Sarresid_User_Log
        AddHandler ESH_User.MSG_Box, AddressOf subMain.MSH_BOX
        PnlUser.Visible = False
        Version.Text = My.Application.Info.Version.ToString
    End Sub
    Public Sub New(ByVal Is_Not_First As Boolean)
        ' The start shows this login too, before any period is open: its lists choose the first one.
        Me.Is_Not_First = Is_Not_First AndAlso Mdls_Sarresid.Dore_Code <> 0
        InitializeComponent()
        CMB_Dore.Visible = Not Me.Is_Not_First
        Label1.Visible = Not Me.Is_Not_First
        ProgressBar1.Visible = False
        lblPRG.Visible = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Opacity += 0.05
        ' Once full opacity is reached, the fade stops and the staged load takes over.
        If Opacity = 1 Then
            Timer1.Enabled = False
            Timer_Load.Enabled = True
        End If
    End Sub
    Private Sub Timer_Load_Tick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Load.Tick
        ' The timer is switched off first so the next step cannot start while this one runs;
        ' Load_Main switches it back on after scheduling the next step.
        Timer_Load.Enabled = False
        Load_Main(ID_Order)
    End Sub
    ''' <summary>
    ''' Each call runs one step and sets the status text shown for the step after it, so the label
    ''' always describes the work about to run.
    ''' </summary>
    Private Function Load_Main(ByVal ID_Load As Int32) As Boolean
        Dim msg As String = Nothing
        Try
            Select Case ID_Load
                Case 0
                    If Not ESH_SData.Dir_Server(ID_Server) Then End
                    msg = "در حال دریافت تنظیمات فایل"
                Case 1
                    If Not Mdl_Setting_File_Load() Then End
                    msg = UCase(ESH_SData.db_ServerName) & " : در حال اتصال به سرور"
                Case 2
                    If Not ESH_SData.Database_Open(ESH_SData.db_Name, ESH_SData.db_Name, "\Setting\", True) Then End
                    msg = "در حال اجرای بروزرسانی بانک اطلاعاتی"
                Case 3
                    Mdl_Setting_Update_Master()
                    msg = "در حال بروزرسانی تاریخ"
                Case 4
                    If Not Mdl_Setting_Data_load() Then End
                    msg = "در حال بررسی قفل سخت افزاری"
                Case 5
                    If Not Mdl_LockLoad(Frm_ST_Load) Then End
                    msg = "در حال اجرای تنظیمات گرافیکی"
                Case 6
                    Mdl_Graphic_Setting_Load()
                    msg = "در حال بررسی دسترسی سریع"
                Case 7
                    Call MDL_Short_Load()
                    msg = "در حال بررسی فرامین فایل"
                Case 8
                    ' Fields are split on "&" and then on ","; for example "x&U,5,3,name,pass"
                    ' passes 5, 3, name and pass in the same argument positions cmdOK_Click uses
                    ' for company code, period code, user and password.
                    Dim Com_Sh() As String = Split(Command, "&")
                    If Com_Sh.Length > 1 Then
                        If Strings.Left(Com_Sh(1), 1) = "U" Then
                            Dim ID() As String = Split(Com_Sh(1), ",")
                            If Mdl_UserCheck(Frm_ST_Load, ID(1), ID(2), ID(3), ID(4)) Then
                                Mdl_Setting_Dore_Load(ID(1), ID(2))
                                ' A successful command-line login skips the login panel and does
                                ' not re-enable Timer_Load, so the step chain ends here.
                                MdiMainForm.Show()
                                Me.Close()
                                Return True
                            End If
                        End If
                    End If
                    msg = "در حال اجرای نرم افزار"
                Case 9
                    ' The panel starts just off the left edge so Timer3 can slide it in.
                    PnlUser.Left = -PnlUser.Width
                    PnlUser.Visible = True
                    Timer3.Enabled = True
                    ProgressBar1.Visible = False
                    lblPRG.Visible = False
                    TextBoxUsername.Focus()
                    L_Data()
                Case 10
                    ' Reached on the tick after step 9 and leaves Timer_Load off, which ends the
                    ' chain.
                    Return True
            End Select
            ProgressBar1.Value = ID_Load
            lblPRG.Text = " ... " & msg
            Thread.Sleep(100)
            ID_Order += 1
            Timer_Load.Enabled = True
        Catch ex As Exception
            ' Any exception in any step shows the error and exits the whole process.
            E_Error.Error_Box(ex, Frm_ST_Load)
            End
        End Try
        ' False means another step was scheduled, not that something failed.
        Return False
    End Function
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If TextBoxUsername.Text.Trim = Nothing Then
            MouseKeybord.Focus_(TextBoxUsername)
        ElseIf TextBoxPassword.Text.Trim = Nothing Then
            MouseKeybord.Focus_(TextBoxPassword)
        Else
            Dim DORE_Code, COM_Code As Int64
            ' For the first login, the codes come from the chosen period and company names;
            ' otherwise the period already open and Company_Code are reused.
            If Not Is_Not_First Then
                If CMB_Dore.SelectedItem Is Nothing Then
                    CMB_Dore.Focus()
                    Exit Sub
                End If
                Dim F As String = "SELECT D.Code_Dore,D.Code_Comp FROM dbo.E_Company AS C INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp  Where D.Name_Dore = '" & Replace(CMB_Dore.SelectedItem.ToString, "'", "''") & "' AND C.Name_Comp ='" & Replace(CMB_Co.SelectedItem.ToString, "'", "''") & "'"
                DORE_Code = ESH_SData.Find_Dual_Data(Me, F, COM_Code)
                Company_Code = COM_Code
            Else
                DORE_Code = Mdls_Sarresid.Dore_Code
                COM_Code = Company_Code
            End If
            If Mdl_UserCheck(Me, COM_Code, DORE_Code, TextBoxUsername.Text, TextBoxPassword.Text) Then
                MdiMainForm.Show()
                Me.Close()
            Else
                E_Error.MDL_MsgBox("اطلاعات كاربري شما اشتباه است", CType(2, ESH.Error.ESH_Error.Noe_Msgbox), "امنيت برنامه")
                ErrTry += 1
                ' Only the third failure calls Mdl_TryUser, because later failures push the count
                ' past 3 and the equality no longer holds.
                If ErrTry = 3 Then
                    Mdl_TryUser()
                End If
            End If
        End If
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The check runs before the move, so the panel overshoots: starting from -200 it passes
        ' 10, reaches 15, and stops at 20.
        If PnlUser.Left > 10 Then Timer3.Enabled = False
        PnlUser.Left += 5
    End Sub   '<=== Timer for animation:
    Private Sub TextBox_GottFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxUsername.GotFocus, TextBoxPassword.GotFocus
        sender.SelectAll()
        ' Once the password box has focus, Enter clicks cmdOK.
        If sender.name = TextBoxPassword.Name Then Me.AcceptButton = cmdOK
    End Sub

    Private Sub L_Data()
        ESH_SData.FillComboBox(Me, CMB_Group, "SELECT Distinct Name_Group FROM dbo.E_Company Order By Name_Group")
        ' Picking the last group raises SelectedIndexChanged, which cascades through the company
        ' list to the period list, each also preselecting its last entry.
        If CMB_Group.Items.Count > 0 Then CMB_Group.SelectedIndex = CMB_Group.Items.Count - 1
    End Sub

    Private Sub CMB_Group_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Group.SelectedIndexChanged
        CMB_Co.Items.Clear()
        ESH_SData.FillComboBox(Me, CMB_Co, "SELECT Name_Comp FROM dbo.E_Company Where Name_Group ='" & Replace(CMB_Group.Text, "'", "''") & "' Order By Name_Comp")
        If CMB_Co.Items.Count > 0 Then CMB_Co.SelectedIndex = CMB_Co.Items.Count - 1
    End Sub

    Private Sub CMB_Co_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMB_Co.SelectedIndexChanged
        CMB_Dore.Items.Clear()
        ESH_SData.FillComboBox(Me, CMB_Dore, "SELECT D.Name_Dore FROM dbo.E_Company AS C INNER JOIN dbo.E_Dore AS D ON C.Code_Comp = D.Code_Comp Where Name_Comp ='" & Replace(CMB_Co.Text, "'", "''") & "'")
        If CMB_Dore.Items.Count > 0 Then CMB_Dore.SelectedIndex = CMB_Dore.Items.Count - 1
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel releases the lock before ending the process.
        ESH_Lock.Logout()
        End
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CMB_Dore.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        MouseKeybord.Focus_(TextBoxUsername)
    End Sub

    Private Sub TextBoxPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxUsername.KeyPress, TextBoxPassword.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        Select Case sender.name
            Case TextBoxUsername.Name
                ' Enter in an empty box leaves focus where it is.
                If sender.text <> "" Then TextBoxPassword.Focus()
            Case TextBoxPassword.Name
                If sender.text <> "" Then cmdOK.Focus()
        End Select
    End Sub
End Class
