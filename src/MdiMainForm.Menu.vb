Imports ESH.Public
Imports ESH.Data
Imports ESH.Error

''' <summary>
''' The main window's menu jobs, status bar, tray icon and period list. Each menu item opens what
''' MDL_Short_Run opens for the same job.
''' </summary>
Partial Public Class MdiMainForm
    Inherits ESH.Tools.Form

#Region "Load"
    Private Sub MdiMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TslUser.Text = "كاربر: " & ESH_User.z_User.Name_User
        TslDate.Text = MeDate
        ' The clock uses a 12-hour format with an AM/PM designator, and TimTime_Tick refreshes it
        ' with the same format.
        TssTime.Text = TimeOfDay.ToString("hh:mm:ss tt")
        Mdl_GraphicLoad(Me, Me.Name)
        ' The period menu is filled and the saved-report buttons are built before Timer_Dore
        ' starts updating the date.
        Mdi_Dore()
        Load_Report_Short()
        Short_Load()
        Timer_Dore.Start()
        notifyIcon1.Icon = Me.Icon
        notifyIcon1.Visible = True
        ' The alert window opens only when Alert_Check is set.
        If Alert_Check Then MDL_K_Alert(Me)
    End Sub

    ''' <summary>
    ''' Lists the company's periods under TTS_Dore; picking one opens that period.
    ''' </summary>
    Public Sub Mdi_Dore()
        Dim DT As New DataTable
        ' The list is cleared first, so a call after a period switch rebuilds the items instead of
        ' appending. If the query fails, the menu stays empty.
        TTS_Dore.DropDownItems.Clear()
        ' Val turns Company_Code into a number before it is joined into the SQL, so the filter
        ' compares numerically.
        If Not ESH_SData.Open_Data(Me, DT, "Select Code_Dore,Name_Dore From E_Dore Where Code_Comp=" & Val(Company_Code) & " Order By Code_Dore", True) Then Exit Sub
        For Each Row As DataRow In DT.Rows
            Dim Item As New ToolStripMenuItem(Row("Name_Dore").ToString)
            ' Tag carries the period code that TTS_Dore_Item_Click reads back through late
            ' binding.
            Item.Tag = Row("Code_Dore")
            ' Only the item whose code equals Dore_Code, the open period, is checked.
            Item.Checked = (Val(Row("Code_Dore")) = Dore_Code)
            AddHandler Item.Click, AddressOf TTS_Dore_Item_Click
            TTS_Dore.DropDownItems.Add(Item)
        Next
    End Sub

    Private Sub TTS_Dore_Item_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Picking the period that is already open does nothing and closes no window.
        If Val(sender.Tag) = Dore_Code Then Exit Sub
        ' All MDI children are closed before the switch, even if Mdl_Dore_Open then fails.
        For Each xForm As Form In Me.MdiChildren
            xForm.Close()
        Next
        ' The menu is rebuilt only when the period opens, which moves the check mark to the new
        ' item.
        If Mdl_Dore_Open(Val(Company_Code), Val(sender.Tag), False) Then Mdi_Dore()
    End Sub
#End Region

#Region "Menu"
    Private Sub Mt_Short_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        Mt_H_T_Company.Click, Mt_H_T_Dore_List.Click, Mt_H_T_Shobe.Click, Mt_H_T_Hesab.Click, Mt_H_T_Sarfasl.Click,
        Mt_H_T_Sotoh.Click, Mt_H_T_Setting.Click, Mt_H_ST_Sanad.Click, Mt_H_ST_Asnad.Click, Mt_H_ST_Search.Click,
        Mt_H_ST_Edgham.Click, Mt_H_ST_Copy.Click, Mt_H_ST_Daem.Click, Mt_H_ST_Print.Click, Mt_H_ST_Level.Click,
        Mt_H_ST_Sort.Click, Mt_H_ST_Sod.Click, Mt_H_ST_Ekhtetamie.Click, Mt_H_ST_Convert.Click, Mt_H_ST_Convert_SF.Click,
        Mt_H_ST_Convert_HSF.Click, Mt_H_G_Taraz.Click, Mt_H_G_Tree.Click, Mt_H_G_Roz.Click, Mt_H_G_Daftar.Click,
        Mt_H_G_Sod.Click, Mt_K_T_Bank.Click, Mt_K_T_Sandogh.Click, Mt_K_T_Daste.Click, Mt_K_T_Setting.Click,
        Mt_K_C_Sadere.Click, Mt_K_C_Daryaft.Click, Mt_K_C_Daryaft_Edit.Click, Mt_K_C_Variz.Click, Mt_K_Internet.Click,
        Mt_K_Poshtiban.Click, Mt_K_N_Daryaf_Edit.Click, Mt_K_N_Pardakht_Edit.Click, Mt_K_Dore.Click, Mt_K_G_Report.Click,
        Mt_K_G_Taghvim.Click, Mt_A_T_Anbar.Click, Mt_A_T_Hesab.Click, Mt_A_T_Kala.Click, Mt_A_T_Person.Click,
        Mt_A_T_Vizitor.Click, Mt_A_T_Setting.Click, Mt_A_Price.Click, Mt_S_B_BackDore.Click, Mt_S_B_Setting.Click
        ' Dispatch is by the late-bound sender Name. Enum cases pass the member name through
        ' ToString, e.g. Ze_Noe_Main.zn_H_Hesab gives "zn_H_Hesab", and the rest pass a form name.
        ' A sender with no matching Case does nothing.
        Select Case sender.name
            Case Mt_H_T_Company.Name : MDL_Short_Run(Ze_Noe_Main.zn_ST_Company.ToString)
            Case Mt_H_T_Dore_List.Name : MDL_Short_Run(Ze_Noe_Main.zn_ST_Dore.ToString)
            Case Mt_H_T_Shobe.Name : MDL_Short_Run(Ze_Noe_Main.zn_S_Shobe.ToString)
            Case Mt_H_T_Hesab.Name : MDL_Short_Run(Ze_Noe_Main.zn_H_Hesab.ToString)
            Case Mt_H_T_Sarfasl.Name : MDL_Short_Run("Frm_H_Sarfasl")
            Case Mt_H_T_Sotoh.Name : MDL_Short_Run(Ze_Noe_Main.zn_H_Sotoh.ToString)
            Case Mt_H_T_Setting.Name : MDL_Short_Run("Frm_HS_Setting")
            Case Mt_H_ST_Sanad.Name : MDL_Short_Run("Frm_HS_Sanad")
            Case Mt_H_ST_Asnad.Name : MDL_Short_Run(Ze_Noe_Main.zn_S_Asnad.ToString)
            Case Mt_H_ST_Search.Name : MDL_Short_Run(Ze_Noe_Main.zn_S_F_Asnad.ToString)
            Case Mt_H_ST_Edgham.Name : MDL_Short_Run("Frm_HS_Edgham")
            Case Mt_H_ST_Copy.Name : MDL_Short_Run("Frm_HS_Copy")
            Case Mt_H_ST_Daem.Name : MDL_Short_Run("Frm_HS_Daem")
            Case Mt_H_ST_Print.Name : MDL_Short_Run("Frm_HS_Print")
            Case Mt_H_ST_Level.Name : MDL_Short_Run("Frm_HS_Level")
            Case Mt_H_ST_Sort.Name : MDL_Short_Run("Frm_HS_Sort")
            Case Mt_H_ST_Sod.Name : MDL_Short_Run("Frm_HS_Sod")
            ' The key here is "Frm_HS_Dore", not a name built from the menu item.
            Case Mt_H_ST_Ekhtetamie.Name : MDL_Short_Run("Frm_HS_Dore")
            Case Mt_H_ST_Convert.Name : MDL_Short_Run("Frm_HS_Convert")
            Case Mt_H_ST_Convert_SF.Name : MDL_Short_Run("Frm_HS_Convert_SF")
            Case Mt_H_ST_Convert_HSF.Name : MDL_Short_Run("Frm_HS_Convert_HSF")
            Case Mt_H_G_Taraz.Name : MDL_Short_Run("Frm_HS_G_Taraz")
            Case Mt_H_G_Tree.Name : MDL_Short_Run("Frm_HS_G_Tree")
            Case Mt_H_G_Roz.Name : MDL_Short_Run("Frm_HS_G_Rozname")
            Case Mt_H_G_Daftar.Name : MDL_Short_Run("Frm_HS_G_Daftar")
            Case Mt_H_G_Sod.Name : MDL_Short_Run("Frm_HS_G_Sod")
            Case Mt_K_T_Bank.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_HBank.ToString)
            Case Mt_K_T_Sandogh.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Sandogh.ToString)
            Case Mt_K_T_Daste.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Daste.ToString)
            Case Mt_K_T_Setting.Name : MDL_Short_Run("Frm_K_Setting")
            Case Mt_K_C_Sadere.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Check_S.ToString)
            Case Mt_K_C_Daryaft.Name : MDL_Short_Run("Frm_K_V_Check")
            Case Mt_K_C_Daryaft_Edit.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_V_Check.ToString)
            Case Mt_K_C_Variz.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Variz.ToString)
            Case Mt_K_Internet.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Internet.ToString)
            Case Mt_K_Poshtiban.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_Posht.ToString)
            Case Mt_K_N_Daryaf_Edit.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_D_Naghd.ToString)
            Case Mt_K_N_Pardakht_Edit.Name : MDL_Short_Run(Ze_Noe_Main.zn_K_P_Naghd.ToString)
            Case Mt_K_Dore.Name : MDL_Short_Run("Frm_K_Dore")
            Case Mt_K_G_Report.Name : MDL_Short_Run("Frm_K_G_Report")
            Case Mt_K_G_Taghvim.Name : MDL_Short_Run("Frm_K_G_Taghvim")
            Case Mt_A_T_Anbar.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_T_Anbar.ToString)
            Case Mt_A_T_Hesab.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_T_Hesab.ToString)
            Case Mt_A_T_Kala.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_T_Kala.ToString)
            Case Mt_A_T_Person.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_Person.ToString)
            Case Mt_A_T_Vizitor.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_T_Vizitor.ToString)
            Case Mt_A_T_Setting.Name : MDL_Short_Run("Frm_A_Setting")
            Case Mt_A_Price.Name : MDL_Short_Run(Ze_Noe_Main.zn_A_Price.ToString)
            Case Mt_S_B_BackDore.Name : MDL_Short_Run("Frm_ST_Back_Up")
            Case Mt_S_B_Setting.Name : MDL_Short_Run("Frm_ST_Back_UP_Setting")
        End Select
    End Sub

    Private Sub Mt_H_T_Dore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_H_T_Dore.Click
        ' This opens a new Frm_ST_Dore directly, apart from the Mt_H_T_Dore_List key.
        MDL_Form_Load(Me, New Frm_ST_Dore, Nothing, Nothing, True, True)
    End Sub

    ''' <summary>
    ''' Projects and cost centres are plain code and name lists (H_Project, H_Hazineh).
    ''' </summary>
    Private Sub Mt_H_T_Project_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_H_T_Project.Click, Mt_H_T_Hazine.Click
        Dim F As New Frm_Select
        ' Any sender other than Mt_H_T_Project gets the cost-centre table.
        If sender.name = Mt_H_T_Project.Name Then
            F.Name_Fild = "H_Project" : F.Name_ID = "Code_Pr" : F.Name_Name = "Name_Pr"
            ' The aliases become the grid's column headers.
            F.SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        Else
            F.Name_Fild = "H_Hazineh" : F.Name_ID = "Code_Hz" : F.Name_Name = "Name_Hz"
            F.SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        End If
        F.Me_Caption = sender.Text
        ' The table name doubles as the form's MeName.
        F.MeName = F.Name_Fild
        ' With CmdSelect hidden, the list is opened for viewing and editing, and no choice is
        ' returned.
        F.CmdSelect.Visible = False
        MDL_Form_Load(Me, F, Nothing, Nothing, False, True)
    End Sub

    Private Sub Mt_K_N_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_K_N_Daryaft.Click, Mt_K_N_Pardakht.Click
        ' The item clicked picks receipt or payment, and that type goes to Frm_K_Naghd as an
        ' Integer in the fourth argument.
        Dim Noe As Ze_Noe_Main = If(sender.name = Mt_K_N_Daryaft.Name, Ze_Noe_Main.zn_K_D_Naghd, Ze_Noe_Main.zn_K_P_Naghd)
        MDL_Form_Load(Me, New Frm_K_Naghd, Nothing, CInt(Noe), True, True)
    End Sub

    Private Sub Mt_S_B_Restore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_S_B_Restore.Click
        Dim CMD As New OpenFileDialog
        ' The dialog starts in the backup folder. Cancelling stops before any restore.
        CMD.InitialDirectory = ESH_Back.Back_UP_Dir
        If CMD.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The chosen file is restored into Dore_DbName, the database of the open period.
        ESH_Back.Restore_Database(Me, Dore_DbName, CMD.FileName)
    End Sub

    Private Sub Mt_ST_About_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_ST_About.Click
        ' The box shows the program caption and the assembly version.
        MsgBox(MeCaption & vbCrLf & My.Application.Info.Version.ToString, MsgBoxStyle.Information, Mt_ST_About.Text)
    End Sub

    ''' <summary>
    ''' The menu's Exit item and the tray's Exit item both close the main form.
    ''' </summary>
    Private Sub MT_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MT_Exit.Click, cmsTryExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Status bar, tray"
    Private Sub TimTime_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimTime.Tick
        TssTime.Text = TimeOfDay.ToString("hh:mm:ss tt")
    End Sub

    ''' <summary>
    ''' The date changes at midnight while the program stays open.
    ''' </summary>
    Private Sub Timer_Dore_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_Dore.Tick
        ' Each tick recomputes MeDate from Now, so it is always derived from the clock and never
        ' advanced by a counter.
        MeDate = Mdl_Date_Load(Now)
        TslDate.Text = MeDate
    End Sub

    Private Sub cmsTryMax_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmsTryMax.Click, notifyIcon1.DoubleClick
        ' The window is shown, then maximized and activated, which brings it back from the tray.
        Me.Show()
        Me.WindowState = FormWindowState.Maximized
        Me.Activate()
    End Sub

    Private Sub StatusStrip1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatusStrip1.Click
        ' A click anywhere on the status bar opens the period list built by Mdi_Dore.
        TTS_Dore.ShowDropDown()
    End Sub

    Private Sub MenuStrip1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStrip1.Click
        MenuStrip1.Focus()
    End Sub
#End Region

End Class
