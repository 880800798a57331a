' The way in behind the lock (the login opens the main window) and the main window's menu jobs.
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

    <Fact>
    Public Sub Login_Opens_The_Main_Window_With_Company_And_Period()
        Behind_Lock.Open()
        Assert.False(Mdl_UserCheck(Load_Form, 1, 1, 1, "0000"))
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123"))
        Dim Mdi = Sarresid.My.MyProject.Forms.MdiMainForm
        Mdi.Show()
        Assert.Contains(Company_Name, Mdi.Text)
        Assert.Contains(Dore_Name, Mdi.Text)
        Assert.Contains(ESH_User.z_User.Name_User, Mdi.TslUser.Text)
    End Sub

    ' Every menu item that runs a job opens its form without an error.
    <Fact>
    Public Sub Each_Menu_Item_Opens_Its_Form()
        Behind_Lock.Open()
        ' The reports need one account level, which a person defines first.
        If E_Data.Find_Data(Load_Form, "Select Code_Sath From H_Sotoh Where Code_Sath = 1") Is Nothing Then
            Assert.True(E_Data.Sql_Command(Load_Form, "Insert Into H_Sotoh Values(1,'كل',4,0)"))
        End If
        MDL_Hesab_Sotoh_Load(Load_Form)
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
