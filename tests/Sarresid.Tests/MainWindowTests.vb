' The way in behind the lock (the start's login opens the main window) and the main window's jobs.
Imports Sarresid
Imports System.Threading

Public Class MainWindowTests

    ' The forms a click opened, closed again as soon as they show so that a modal one returns.
    Private Shared Opened As New List(Of String)

    Private Shared Sub Close_Opened(ByVal sender As Object, ByVal e As EventArgs)
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F Is Sarresid.My.MyProject.Forms.MdiMainForm OrElse F Is Load_Form Then Continue For
            Opened.Add(F.Name)
            F.Close()
        Next
    End Sub

    ' The start's login as subMain shows it (Frm_Splash(True)) before any period is open, on a new
    ' main window: the splash runs on from its step after the lock (9, the lists); the administrator
    ' picks the sample company and period there and logs in.
    Private Shared Function Start_Login() As MdiMainForm
        Behind_Lock.Open()
        Sarresid.My.MyProject.Forms.MdiMainForm = Nothing
        Dore_Code = 0 : Company_Code = Nothing
        Dim F As New Frm_Splash(True)
        GetType(Frm_Splash).GetField("ID_Order", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(F, 9)
        F.Show()
        Dim T As Date = Now.AddSeconds(20)
        While F.CMB_Dore.Items.Count = 0 AndAlso Now < T
            Application.DoEvents()
        End While
        F.CMB_Co.SelectedItem = ESH_SData.Find_Data(Nothing, "Select Name_Comp From E_Company Where Code_Comp = 1")
        F.CMB_Dore.SelectedItem = ESH_SData.Find_Data(Nothing, "Select Name_Dore From E_Dore Where Code_Dore = 1")
        F.TextBoxUsername.Text = "1" : F.TextBoxPassword.Text = "123"
        F.cmdOK.PerformClick()
        Return Sarresid.My.MyProject.Forms.MdiMainForm
    End Function

    <Fact>
    Public Sub Start_Login_Opens_The_Company_And_Period_Of_Its_Lists()
        Dim Mdi = Start_Login()
        Assert.True(Mdi.Visible)
        Assert.Equal(1L, Dore_Code)
        Assert.Equal("1", Company_Code)
        Assert.Contains(Company_Name & " - " & Dore_Name, Mdi.Text)
        Assert.Contains(ESH_User.z_User.Name_User, Mdi.TslUser.Text)
        Assert.True(Mdi.TTS_Dore.DropDownItems.Count > 0)
    End Sub

    ' A user with the right Alert_Check (the administrator has every right) sees the due-cheque alert.
    <Fact>
    Public Sub Login_Shows_The_Due_Cheque_Alert()
        Dim Alerts = Function() Application.OpenForms.OfType(Of Frm_K_Alert).ToList
        Alerts().ForEach(Sub(X) X.Close())
        Start_Login()
        Dim A = Alerts()
        A.ForEach(Sub(X) X.Close())
        Assert.True(Alert_Check)
        Assert.Single(A)
    End Sub

    ' The main window starts the timer that turns the date at midnight and shows the tray icon (the
    ' program's icon), whose menu brings the hidden window back.
    <Fact>
    Public Sub Main_Window_Turns_The_Date_And_Shows_The_Tray_Icon()
        Dim Mdi = Start_Login()
        Dim Today As String = MeDate
        MeDate = "1300/01/01"
        Dim T As Date = Now.AddSeconds(5)
        While MeDate <> Today AndAlso Now < T
            Application.DoEvents()
        End While
        Dim Turned As String = MeDate
        MeDate = Today
        Assert.Equal(Today, Turned)
        Assert.Equal(Today, Mdi.TslDate.Text)
        Assert.True(Mdi.notifyIcon1.Visible)
        Assert.Same(Mdi.Icon, Mdi.notifyIcon1.Icon)
        Mdi.Hide()
        Mdi.notifyIcon1.ContextMenuStrip.Items("cmsTryMax").PerformClick()
        Assert.True(Mdi.Visible)
    End Sub

    ' The reports and closings need one account level, which a person defines first.
    Private Shared Sub One_Level()
        Behind_Lock.Open()
        If E_Data.Find_Data(Load_Form, "Select Code_Sath From H_Sotoh Where Code_Sath = 1") Is Nothing Then
            Assert.True(E_Data.Sql_Command(Load_Form, "Insert Into H_Sotoh Values(1,'كل',4,0)"))
        End If
        MDL_Hesab_Sotoh_Load(Load_Form)
    End Sub

    ' An empty account picker of the ledger, closing and profit-and-loss voucher forms names its field.
    <Fact>
    Public Sub Empty_Account_Pickers_Name_Their_Field()
        One_Level()
        For Each X As Form In {New Frm_HS_G_Daftar, New Frm_HS_Close, New Frm_HS_Sod}
            X.Show()
            E_Error.Last_Message = Nothing
            Dim B As Button = If(TypeOf X Is Frm_HS_G_Daftar, CType(X, Frm_HS_G_Daftar).CmdReport, CType(X, Frm_HS_Close_Base).CmdSave)
            B.PerformClick()
            X.Close()
            Assert.Matches("^لطفا \S.* را وارد كنيد$", E_Error.Last_Message)
        Next
    End Sub

    ' Every menu item that runs a job opens its form without an error.
    <Fact>
    Public Sub Each_Menu_Item_Opens_Its_Form()
        One_Level()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123"))
        Dim Mdi = Sarresid.My.MyProject.Forms.MdiMainForm
        Mdi.Show()
        Dim Items As New List(Of ToolStripMenuItem)
        Dim Walk As Action(Of ToolStripItemCollection) =
            Sub(C)
                For Each I In C.OfType(Of ToolStripMenuItem)()
                    If I.DropDownItems.Count > 0 Then Walk(I.DropDownItems) Else Items.Add(I)
                Next
            End Sub
        Walk(Mdi.MenuStrip1.Items)
        Dim Closer As New System.Windows.Forms.Timer With {.Interval = 300}
        AddHandler Closer.Tick, AddressOf Close_Opened
        Closer.Start()
        Dim Failed As New List(Of String)
        ' An error that a form's own code lets through reaches here instead of ending the program.
        Dim Thrown As ThreadExceptionEventHandler = Sub(sender, e) E_Error.Last_Message = e.Exception.GetBaseException.Message
        AddHandler Application.ThreadException, Thrown
        ' Leaving the program, the jobs that talk to outside services and the carry-forward of the
        ' warehouse (it reads the stock view that the missing update scripts make) are not walked; the jobs that
        ' open no form (sort asks first, making documents final and the smart-SMS setting do nothing
        ' in the program's own code) only must not fail.
        Dim Skip() As String = {"MT_Exit", "Mt_ST_Update", "Mt_ST_Server", "Mt_SMS_Recive", "Mt_S_B_Restore", "Mt_A_S_Dore"}
        Dim No_Form() As String = {"Mt_H_ST_Sort", "Mt_A_S_Ghati", "Mt_CRM_SMS_Setting"}
        For Each I In Items.Where(Function(x) x.Name.StartsWith("M", StringComparison.OrdinalIgnoreCase) AndAlso Not Skip.Contains(x.Name))
            Opened.Clear()
            E_Error.Last_Message = Nothing
            Try
                I.PerformClick()
                Application.DoEvents()
            Catch ex As Exception
                E_Error.Last_Message = ex.GetBaseException.Message
            End Try
            Close_Opened(Nothing, Nothing)
            If No_Form.Contains(I.Name) Then
                If I.Name <> "Mt_H_ST_Sort" AndAlso E_Error.Last_Message IsNot Nothing Then Failed.Add(I.Name & ": " & E_Error.Last_Message)
            ElseIf E_Error.Last_Message IsNot Nothing OrElse Opened.Count = 0 Then
                Failed.Add(I.Name & ": " & E_Error.Last_Message)
            End If
        Next
        Closer.Stop()
        RemoveHandler Application.ThreadException, Thrown
        Assert.True(Failed.Count = 0, String.Join("; ", Failed))
    End Sub
End Class
