Partial Class MdiMainForm
    Inherits ESH.Tools.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MdiMainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.عملياتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TM_H_Tarifat = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Company = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Dore = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Sotoh = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Dore_List = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_T_Hesab = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Sarfasl = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_T_Project = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_T_Hazine = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_T_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_T_Shobe = New System.Windows.Forms.ToolStripMenuItem
        Me.اسنادحسابداريToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Sanad = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Asnad = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_ST_Search = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_ST_Edgham = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Print = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشاتحسابداريToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_G_Taraz = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_G_Tree = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_G_Roz = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_G_Daftar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_G_Sod = New System.Windows.Forms.ToolStripMenuItem
        Me.سندسودوزيانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Sort = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Daem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Level = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_ST_Convert = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Convert_SF = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Convert_HSF = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_ST_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Sod = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_H_ST_Ekhtetamie = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_H_ST_Tankhah = New System.Windows.Forms.ToolStripMenuItem
        Me.خزانهداريToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعاريفToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_T_Bank = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_T_Sandogh = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_T_Daste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_T_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.صدورچكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_C_Sadere = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_C_Variz = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_C_Daryaft = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_C_Daryaft_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_Internet = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_Poshtiban = New System.Windows.Forms.ToolStripMenuItem
        Me.چكهايواردهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_N_Daryaft = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_N_Daryaf_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_K_N_Pardakht = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_N_Pardakht_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.امكاناتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_Dore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.واريزنقديToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_G_Taghvim = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_K_G_Report = New System.Windows.Forms.ToolStripMenuItem
        Me.انبارداريToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.تعاريفToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_T_Anbar = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_T_Hesab = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_T_Kala = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_Price = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_T_Person = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_T_Vizitor = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_T_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.رسيدانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_F_Pish = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_F_Kharid = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_F_Kharid_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_F_Forosh = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_F_Forosh_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_F_Anbar = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_F_Tolid = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_F_Tolid_Riz = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_H_Kharid = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_H_Forosh = New System.Windows.Forms.ToolStripMenuItem
        Me.برگشتفاكتورToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_B_Kharid = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_B_Forosh = New System.Windows.Forms.ToolStripMenuItem
        Me.امكاناتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_S_Ghati = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_S_Rialy = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_A_S_Dore = New System.Windows.Forms.ToolStripMenuItem
        Me.گزارشاتانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_G_Report = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_A_G_Kardex = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.فاكتورخدماتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_KH_Khadamat = New System.Windows.Forms.ToolStripMenuItem
        Me.سامانهپيامكToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.سامانهپيامكToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_SMS_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_SMS_Modem_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_CRM_SMS_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_SendOne = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_SendList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_SendBGN = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_Recive = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_SMS_Recive_List = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_Send_List = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_SMS_G_Send = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_SMS_Send_All = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.ایمیلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_Email_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_Email_User = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_Email_Recive = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_Email_Send = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_Email_Reciv_List = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_Email_Send_List = New System.Windows.Forms.ToolStripMenuItem
        Me.مديريتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_ST_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.كاربرانToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_ST_U_Tarif = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_ST_U_Change = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_ST_U_Report = New System.Windows.Forms.ToolStripMenuItem
        Me.بانكاطلاعاتيToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_S_B_BackDore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_S_B_Restore = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_S_B_Setting = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_S_SQL = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_S_Excel = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator
        Me.Mt_ST_Update = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_ST_Server = New System.Windows.Forms.ToolStripMenuItem
        Me.Mt_ST_About = New System.Windows.Forms.ToolStripMenuItem
        Me.خروجToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MT_Exit = New System.Windows.Forms.ToolStripMenuItem
        Me.CmSTryIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmsTryMax = New System.Windows.Forms.ToolStripMenuItem
        Me.cmsTryExit = New System.Windows.Forms.ToolStripMenuItem
        Me.TimTime = New System.Windows.Forms.Timer(Me.components)
        Me.CMS_Shortcut = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CmM_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.CmM_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.Show_Panel = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Report_Panel = New System.Windows.Forms.Panel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.TL_Short_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TL_Short_Save = New System.Windows.Forms.ToolStripMenuItem
        Me.TL_Short_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TssTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TslUser = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TslDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TSL_Update = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TTS_Dore = New System.Windows.Forms.ToolStripDropDownButton
        Me.TTS_Find = New System.Windows.Forms.ToolStripStatusLabel
        Me.notifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.timSMSMSG = New System.Windows.Forms.Timer(Me.components)
        Me.timSMSRead = New System.Windows.Forms.Timer(Me.components)
        Me.Z_Email1 = New RALVELIN.Email.Z_Email
        Me.CMS_Report = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TS_SR_Del = New System.Windows.Forms.ToolStripMenuItem
        Me.TS_SR_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.Z_SMS1 = New RALVELIN.SMS.Z_SMS
        Me.Timer_Dore = New System.Windows.Forms.Timer(Me.components)
        Me.mt_HS_Import_Excell = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1.SuspendLayout()
        Me.CmSTryIcon.SuspendLayout()
        Me.CMS_Shortcut.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.CMS_Report.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.SteelBlue
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.عملياتToolStripMenuItem, Me.خزانهداريToolStripMenuItem, Me.انبارداريToolStripMenuItem, Me.سامانهپيامكToolStripMenuItem1, Me.مديريتToolStripMenuItem, Me.خروجToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(887, 30)
        Me.MenuStrip1.Stretch = False
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'عملياتToolStripMenuItem
        '
        Me.عملياتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TM_H_Tarifat, Me.اسنادحسابداريToolStripMenuItem, Me.گزارشاتحسابداريToolStripMenuItem, Me.سندسودوزيانToolStripMenuItem})
        Me.عملياتToolStripMenuItem.Name = "عملياتToolStripMenuItem"
        Me.عملياتToolStripMenuItem.Size = New System.Drawing.Size(65, 26)
        Me.عملياتToolStripMenuItem.Text = "حسابداري"
        '
        'TM_H_Tarifat
        '
        Me.TM_H_Tarifat.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_H_T_Company, Me.Mt_H_T_Dore, Me.Mt_H_T_Sotoh, Me.Mt_H_T_Dore_List, Me.ToolStripSeparator2, Me.Mt_H_T_Hesab, Me.Mt_H_T_Sarfasl, Me.ToolStripSeparator3, Me.Mt_H_T_Project, Me.Mt_H_T_Hazine, Me.ToolStripSeparator1, Me.Mt_H_T_Setting, Me.ToolStripSeparator41, Me.Mt_H_T_Shobe})
        Me.TM_H_Tarifat.Name = "TM_H_Tarifat"
        Me.TM_H_Tarifat.Size = New System.Drawing.Size(180, 22)
        Me.TM_H_Tarifat.Text = "تعاريف"
        '
        'Mt_H_T_Company
        '
        Me.Mt_H_T_Company.Name = "Mt_H_T_Company"
        Me.Mt_H_T_Company.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Company.Text = "تعريف شركتها"
        '
        'Mt_H_T_Dore
        '
        Me.Mt_H_T_Dore.Name = "Mt_H_T_Dore"
        Me.Mt_H_T_Dore.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Dore.Text = "تعريف دوره مالي"
        '
        'Mt_H_T_Sotoh
        '
        Me.Mt_H_T_Sotoh.Name = "Mt_H_T_Sotoh"
        Me.Mt_H_T_Sotoh.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Sotoh.Text = "تعريف سطوح حسابداري"
        '
        'Mt_H_T_Dore_List
        '
        Me.Mt_H_T_Dore_List.Name = "Mt_H_T_Dore_List"
        Me.Mt_H_T_Dore_List.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Dore_List.Text = "مشاهده دوره های مالی"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_T_Hesab
        '
        Me.Mt_H_T_Hesab.Name = "Mt_H_T_Hesab"
        Me.Mt_H_T_Hesab.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.Mt_H_T_Hesab.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Hesab.Text = "تعريف حسابها"
        '
        'Mt_H_T_Sarfasl
        '
        Me.Mt_H_T_Sarfasl.Name = "Mt_H_T_Sarfasl"
        Me.Mt_H_T_Sarfasl.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.Mt_H_T_Sarfasl.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Sarfasl.Text = "تعريف سرفصل"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_T_Project
        '
        Me.Mt_H_T_Project.Name = "Mt_H_T_Project"
        Me.Mt_H_T_Project.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Project.Text = "تعريف پروژه"
        '
        'Mt_H_T_Hazine
        '
        Me.Mt_H_T_Hazine.Name = "Mt_H_T_Hazine"
        Me.Mt_H_T_Hazine.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Hazine.Text = "تعريف مركز هزينه"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_T_Setting
        '
        Me.Mt_H_T_Setting.Name = "Mt_H_T_Setting"
        Me.Mt_H_T_Setting.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Setting.Text = "تنظيمات حسابداري"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_T_Shobe
        '
        Me.Mt_H_T_Shobe.Name = "Mt_H_T_Shobe"
        Me.Mt_H_T_Shobe.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_T_Shobe.Text = "تعریف شعبات"
        '
        'اسنادحسابداريToolStripMenuItem
        '
        Me.اسنادحسابداريToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_H_ST_Sanad, Me.Mt_H_ST_Asnad, Me.ToolStripSeparator4, Me.Mt_H_ST_Search, Me.ToolStripSeparator5, Me.Mt_H_ST_Edgham, Me.Mt_H_ST_Copy, Me.Mt_H_ST_Print})
        Me.اسنادحسابداريToolStripMenuItem.Name = "اسنادحسابداريToolStripMenuItem"
        Me.اسنادحسابداريToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.اسنادحسابداريToolStripMenuItem.Text = "اسناد حسابداري"
        '
        'Mt_H_ST_Sanad
        '
        Me.Mt_H_ST_Sanad.Name = "Mt_H_ST_Sanad"
        Me.Mt_H_ST_Sanad.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.Mt_H_ST_Sanad.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Sanad.Text = "سند حسابداري جديد"
        '
        'Mt_H_ST_Asnad
        '
        Me.Mt_H_ST_Asnad.Name = "Mt_H_ST_Asnad"
        Me.Mt_H_ST_Asnad.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.Mt_H_ST_Asnad.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Asnad.Text = "اسناد حسابداري"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_ST_Search
        '
        Me.Mt_H_ST_Search.Name = "Mt_H_ST_Search"
        Me.Mt_H_ST_Search.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Search.Text = "جستجو در اسناد"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(192, 6)
        '
        'Mt_H_ST_Edgham
        '
        Me.Mt_H_ST_Edgham.Name = "Mt_H_ST_Edgham"
        Me.Mt_H_ST_Edgham.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Edgham.Text = "ادغام اسناد حسابداري"
        '
        'Mt_H_ST_Copy
        '
        Me.Mt_H_ST_Copy.Name = "Mt_H_ST_Copy"
        Me.Mt_H_ST_Copy.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Copy.Text = "كپي سند حسابداري"
        '
        'Mt_H_ST_Print
        '
        Me.Mt_H_ST_Print.Name = "Mt_H_ST_Print"
        Me.Mt_H_ST_Print.Size = New System.Drawing.Size(195, 22)
        Me.Mt_H_ST_Print.Text = "چاپ اسناد حسابداري"
        '
        'گزارشاتحسابداريToolStripMenuItem
        '
        Me.گزارشاتحسابداريToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_H_G_Taraz, Me.Mt_H_G_Tree, Me.ToolStripSeparator6, Me.Mt_H_G_Roz, Me.Mt_H_G_Daftar, Me.ToolStripSeparator25, Me.Mt_H_G_Sod})
        Me.گزارشاتحسابداريToolStripMenuItem.Name = "گزارشاتحسابداريToolStripMenuItem"
        Me.گزارشاتحسابداريToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.گزارشاتحسابداريToolStripMenuItem.Text = "گزارشات حسابداري"
        '
        'Mt_H_G_Taraz
        '
        Me.Mt_H_G_Taraz.Name = "Mt_H_G_Taraz"
        Me.Mt_H_G_Taraz.Size = New System.Drawing.Size(163, 22)
        Me.Mt_H_G_Taraz.Text = "گزارش تراز مالي"
        '
        'Mt_H_G_Tree
        '
        Me.Mt_H_G_Tree.Name = "Mt_H_G_Tree"
        Me.Mt_H_G_Tree.Size = New System.Drawing.Size(163, 22)
        Me.Mt_H_G_Tree.Text = "گزارش درختي تراز"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(160, 6)
        '
        'Mt_H_G_Roz
        '
        Me.Mt_H_G_Roz.Name = "Mt_H_G_Roz"
        Me.Mt_H_G_Roz.Size = New System.Drawing.Size(163, 22)
        Me.Mt_H_G_Roz.Text = "دفتر روزنامه"
        '
        'Mt_H_G_Daftar
        '
        Me.Mt_H_G_Daftar.Name = "Mt_H_G_Daftar"
        Me.Mt_H_G_Daftar.Size = New System.Drawing.Size(163, 22)
        Me.Mt_H_G_Daftar.Text = "دفاتر حسابها"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(160, 6)
        '
        'Mt_H_G_Sod
        '
        Me.Mt_H_G_Sod.Name = "Mt_H_G_Sod"
        Me.Mt_H_G_Sod.Size = New System.Drawing.Size(163, 22)
        Me.Mt_H_G_Sod.Text = "گزارش سود و زيان"
        '
        'سندسودوزيانToolStripMenuItem
        '
        Me.سندسودوزيانToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_H_ST_Sort, Me.Mt_H_ST_Daem, Me.Mt_H_ST_Level, Me.ToolStripSeparator39, Me.Mt_H_ST_Convert, Me.Mt_H_ST_Convert_SF, Me.Mt_H_ST_Convert_HSF, Me.ToolStripSeparator27, Me.Mt_H_ST_Close, Me.Mt_H_ST_Sod, Me.Mt_H_ST_Ekhtetamie, Me.ToolStripSeparator36, Me.Mt_H_ST_Tankhah, Me.mt_HS_Import_Excell})
        Me.سندسودوزيانToolStripMenuItem.Name = "سندسودوزيانToolStripMenuItem"
        Me.سندسودوزيانToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.سندسودوزيانToolStripMenuItem.Text = "امكانات"
        '
        'Mt_H_ST_Sort
        '
        Me.Mt_H_ST_Sort.Name = "Mt_H_ST_Sort"
        Me.Mt_H_ST_Sort.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Sort.Text = "مرتب سازي اسناد"
        '
        'Mt_H_ST_Daem
        '
        Me.Mt_H_ST_Daem.Name = "Mt_H_ST_Daem"
        Me.Mt_H_ST_Daem.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Daem.Text = "دائمي كردن اسناد حسابداري"
        '
        'Mt_H_ST_Level
        '
        Me.Mt_H_ST_Level.Name = "Mt_H_ST_Level"
        Me.Mt_H_ST_Level.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Level.Text = "تغییر سطح دسترسی"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(223, 6)
        '
        'Mt_H_ST_Convert
        '
        Me.Mt_H_ST_Convert.Name = "Mt_H_ST_Convert"
        Me.Mt_H_ST_Convert.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Convert.Text = "انتقال عملیات حسابها"
        '
        'Mt_H_ST_Convert_SF
        '
        Me.Mt_H_ST_Convert_SF.Name = "Mt_H_ST_Convert_SF"
        Me.Mt_H_ST_Convert_SF.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Convert_SF.Text = "انتقال عملیات سرفصل"
        '
        'Mt_H_ST_Convert_HSF
        '
        Me.Mt_H_ST_Convert_HSF.Name = "Mt_H_ST_Convert_HSF"
        Me.Mt_H_ST_Convert_HSF.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Convert_HSF.Text = "انتقال عملیات حساب و سرفصل"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(223, 6)
        '
        'Mt_H_ST_Close
        '
        Me.Mt_H_ST_Close.Name = "Mt_H_ST_Close"
        Me.Mt_H_ST_Close.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Close.Text = "عملیات بستن و انتقال حسابها"
        '
        'Mt_H_ST_Sod
        '
        Me.Mt_H_ST_Sod.Name = "Mt_H_ST_Sod"
        Me.Mt_H_ST_Sod.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Sod.Text = "سند سود و زيان"
        '
        'Mt_H_ST_Ekhtetamie
        '
        Me.Mt_H_ST_Ekhtetamie.Name = "Mt_H_ST_Ekhtetamie"
        Me.Mt_H_ST_Ekhtetamie.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Ekhtetamie.Text = "سند اختتاميه"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(223, 6)
        '
        'Mt_H_ST_Tankhah
        '
        Me.Mt_H_ST_Tankhah.Name = "Mt_H_ST_Tankhah"
        Me.Mt_H_ST_Tankhah.Size = New System.Drawing.Size(226, 22)
        Me.Mt_H_ST_Tankhah.Text = "فرم تنخواه"
        Me.Mt_H_ST_Tankhah.Visible = False
        '
        'خزانهداريToolStripMenuItem
        '
        Me.خزانهداريToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعاريفToolStripMenuItem, Me.ToolStripSeparator12, Me.صدورچكToolStripMenuItem, Me.چكهايواردهToolStripMenuItem, Me.ToolStripSeparator11, Me.امكاناتToolStripMenuItem1, Me.ToolStripSeparator28, Me.واريزنقديToolStripMenuItem})
        Me.خزانهداريToolStripMenuItem.Name = "خزانهداريToolStripMenuItem"
        Me.خزانهداريToolStripMenuItem.Size = New System.Drawing.Size(68, 26)
        Me.خزانهداريToolStripMenuItem.Text = "خزانه داري"
        '
        'تعاريفToolStripMenuItem
        '
        Me.تعاريفToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_K_T_Bank, Me.Mt_K_T_Sandogh, Me.ToolStripSeparator13, Me.Mt_K_T_Daste, Me.ToolStripSeparator10, Me.Mt_K_T_Setting})
        Me.تعاريفToolStripMenuItem.Name = "تعاريفToolStripMenuItem"
        Me.تعاريفToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.تعاريفToolStripMenuItem.Text = "تعاريف"
        '
        'Mt_K_T_Bank
        '
        Me.Mt_K_T_Bank.Name = "Mt_K_T_Bank"
        Me.Mt_K_T_Bank.Size = New System.Drawing.Size(182, 22)
        Me.Mt_K_T_Bank.Text = "تعريف حسابهاي بانكي"
        '
        'Mt_K_T_Sandogh
        '
        Me.Mt_K_T_Sandogh.Name = "Mt_K_T_Sandogh"
        Me.Mt_K_T_Sandogh.Size = New System.Drawing.Size(182, 22)
        Me.Mt_K_T_Sandogh.Text = "تعريف صندوقها"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(179, 6)
        '
        'Mt_K_T_Daste
        '
        Me.Mt_K_T_Daste.Name = "Mt_K_T_Daste"
        Me.Mt_K_T_Daste.Size = New System.Drawing.Size(182, 22)
        Me.Mt_K_T_Daste.Text = "تعريف دسته چك"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(179, 6)
        '
        'Mt_K_T_Setting
        '
        Me.Mt_K_T_Setting.Name = "Mt_K_T_Setting"
        Me.Mt_K_T_Setting.Size = New System.Drawing.Size(182, 22)
        Me.Mt_K_T_Setting.Text = "تنظيمات خزانه داري"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(135, 6)
        '
        'صدورچكToolStripMenuItem
        '
        Me.صدورچكToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_K_C_Sadere, Me.ToolStripSeparator15, Me.Mt_K_C_Variz, Me.ToolStripSeparator16, Me.Mt_K_C_Daryaft, Me.Mt_K_C_Daryaft_Edit, Me.ToolStripSeparator23, Me.Mt_K_Internet, Me.Mt_K_Poshtiban})
        Me.صدورچكToolStripMenuItem.Name = "صدورچكToolStripMenuItem"
        Me.صدورچكToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.صدورچكToolStripMenuItem.Text = "چك و بانك"
        '
        'Mt_K_C_Sadere
        '
        Me.Mt_K_C_Sadere.Name = "Mt_K_C_Sadere"
        Me.Mt_K_C_Sadere.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_C_Sadere.Text = "عمليات چكهاي صادره"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(183, 6)
        '
        'Mt_K_C_Variz
        '
        Me.Mt_K_C_Variz.Name = "Mt_K_C_Variz"
        Me.Mt_K_C_Variz.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_C_Variz.Text = "واريز نقدي به بانك"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(183, 6)
        '
        'Mt_K_C_Daryaft
        '
        Me.Mt_K_C_Daryaft.Name = "Mt_K_C_Daryaft"
        Me.Mt_K_C_Daryaft.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_C_Daryaft.Text = "ثبت چكهاي دريافتي"
        '
        'Mt_K_C_Daryaft_Edit
        '
        Me.Mt_K_C_Daryaft_Edit.Name = "Mt_K_C_Daryaft_Edit"
        Me.Mt_K_C_Daryaft_Edit.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_C_Daryaft_Edit.Text = "عمليات چكهاي دريافتي"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(183, 6)
        '
        'Mt_K_Internet
        '
        Me.Mt_K_Internet.Name = "Mt_K_Internet"
        Me.Mt_K_Internet.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_Internet.Text = "حواله اينترنتي"
        '
        'Mt_K_Poshtiban
        '
        Me.Mt_K_Poshtiban.Name = "Mt_K_Poshtiban"
        Me.Mt_K_Poshtiban.Size = New System.Drawing.Size(186, 22)
        Me.Mt_K_Poshtiban.Text = "ثبت انتقال از پشتیبان"
        '
        'چكهايواردهToolStripMenuItem
        '
        Me.چكهايواردهToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_K_N_Daryaft, Me.Mt_K_N_Daryaf_Edit, Me.ToolStripSeparator14, Me.Mt_K_N_Pardakht, Me.Mt_K_N_Pardakht_Edit})
        Me.چكهايواردهToolStripMenuItem.Name = "چكهايواردهToolStripMenuItem"
        Me.چكهايواردهToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.چكهايواردهToolStripMenuItem.Text = "عمليات نقدي"
        '
        'Mt_K_N_Daryaft
        '
        Me.Mt_K_N_Daryaft.Name = "Mt_K_N_Daryaft"
        Me.Mt_K_N_Daryaft.Size = New System.Drawing.Size(188, 22)
        Me.Mt_K_N_Daryaft.Text = "دريافت نقدي"
        '
        'Mt_K_N_Daryaf_Edit
        '
        Me.Mt_K_N_Daryaf_Edit.Name = "Mt_K_N_Daryaf_Edit"
        Me.Mt_K_N_Daryaf_Edit.Size = New System.Drawing.Size(188, 22)
        Me.Mt_K_N_Daryaf_Edit.Text = "عمليات دريافتهاي نقدي"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(185, 6)
        '
        'Mt_K_N_Pardakht
        '
        Me.Mt_K_N_Pardakht.Name = "Mt_K_N_Pardakht"
        Me.Mt_K_N_Pardakht.Size = New System.Drawing.Size(188, 22)
        Me.Mt_K_N_Pardakht.Text = "پرداختهاي نقدي"
        '
        'Mt_K_N_Pardakht_Edit
        '
        Me.Mt_K_N_Pardakht_Edit.Name = "Mt_K_N_Pardakht_Edit"
        Me.Mt_K_N_Pardakht_Edit.Size = New System.Drawing.Size(188, 22)
        Me.Mt_K_N_Pardakht_Edit.Text = "عمليات پرداختهاي نقدي"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(135, 6)
        '
        'امكاناتToolStripMenuItem1
        '
        Me.امكاناتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_K_Dore})
        Me.امكاناتToolStripMenuItem1.Name = "امكاناتToolStripMenuItem1"
        Me.امكاناتToolStripMenuItem1.Size = New System.Drawing.Size(138, 22)
        Me.امكاناتToolStripMenuItem1.Text = "امكانات"
        '
        'Mt_K_Dore
        '
        Me.Mt_K_Dore.Name = "Mt_K_Dore"
        Me.Mt_K_Dore.Size = New System.Drawing.Size(185, 22)
        Me.Mt_K_Dore.Text = "انتقال چكها به دوره بعد"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(135, 6)
        '
        'واريزنقديToolStripMenuItem
        '
        Me.واريزنقديToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_K_G_Taghvim, Me.Mt_K_G_Report})
        Me.واريزنقديToolStripMenuItem.Name = "واريزنقديToolStripMenuItem"
        Me.واريزنقديToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.واريزنقديToolStripMenuItem.Text = "گزارشات"
        '
        'Mt_K_G_Taghvim
        '
        Me.Mt_K_G_Taghvim.Name = "Mt_K_G_Taghvim"
        Me.Mt_K_G_Taghvim.Size = New System.Drawing.Size(142, 22)
        Me.Mt_K_G_Taghvim.Text = "تقويم بانكي"
        '
        'Mt_K_G_Report
        '
        Me.Mt_K_G_Report.Name = "Mt_K_G_Report"
        Me.Mt_K_G_Report.Size = New System.Drawing.Size(142, 22)
        Me.Mt_K_G_Report.Text = "گزارشات خزانه"
        '
        'انبارداريToolStripMenuItem
        '
        Me.انبارداريToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تعاريفToolStripMenuItem1, Me.رسيدانبارToolStripMenuItem, Me.برگشتفاكتورToolStripMenuItem, Me.امكاناتToolStripMenuItem, Me.گزارشاتانبارToolStripMenuItem, Me.ToolStripSeparator26, Me.فاكتورخدماتToolStripMenuItem})
        Me.انبارداريToolStripMenuItem.Name = "انبارداريToolStripMenuItem"
        Me.انبارداريToolStripMenuItem.Size = New System.Drawing.Size(59, 26)
        Me.انبارداريToolStripMenuItem.Text = "انبارداري"
        '
        'تعاريفToolStripMenuItem1
        '
        Me.تعاريفToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_A_T_Anbar, Me.Mt_A_T_Hesab, Me.Mt_A_T_Kala, Me.Mt_A_Price, Me.ToolStripSeparator18, Me.Mt_A_T_Person, Me.Mt_A_T_Vizitor, Me.ToolStripSeparator17, Me.Mt_A_T_Setting})
        Me.تعاريفToolStripMenuItem1.Name = "تعاريفToolStripMenuItem1"
        Me.تعاريفToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.تعاريفToolStripMenuItem1.Text = "تعاريف"
        '
        'Mt_A_T_Anbar
        '
        Me.Mt_A_T_Anbar.Name = "Mt_A_T_Anbar"
        Me.Mt_A_T_Anbar.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Anbar.Text = "تعريف انبارها"
        '
        'Mt_A_T_Hesab
        '
        Me.Mt_A_T_Hesab.Name = "Mt_A_T_Hesab"
        Me.Mt_A_T_Hesab.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Hesab.Text = "تعريف طبقه كالا"
        '
        'Mt_A_T_Kala
        '
        Me.Mt_A_T_Kala.Name = "Mt_A_T_Kala"
        Me.Mt_A_T_Kala.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Kala.Text = "تعريف كالا"
        '
        'Mt_A_Price
        '
        Me.Mt_A_Price.Name = "Mt_A_Price"
        Me.Mt_A_Price.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_Price.Text = "قیمت گذاری کالا"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(198, 6)
        '
        'Mt_A_T_Person
        '
        Me.Mt_A_T_Person.Name = "Mt_A_T_Person"
        Me.Mt_A_T_Person.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Person.Text = "تعریف اشخاص"
        '
        'Mt_A_T_Vizitor
        '
        Me.Mt_A_T_Vizitor.Name = "Mt_A_T_Vizitor"
        Me.Mt_A_T_Vizitor.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Vizitor.Text = "تعريف واسطه هاي فروش"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(198, 6)
        '
        'Mt_A_T_Setting
        '
        Me.Mt_A_T_Setting.Name = "Mt_A_T_Setting"
        Me.Mt_A_T_Setting.Size = New System.Drawing.Size(201, 22)
        Me.Mt_A_T_Setting.Text = "تنظيمات انبارداري"
        '
        'رسيدانبارToolStripMenuItem
        '
        Me.رسيدانبارToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_A_F_Pish, Me.ToolStripSeparator21, Me.Mt_A_F_Kharid, Me.Mt_A_F_Kharid_Edit, Me.ToolStripSeparator19, Me.Mt_A_F_Forosh, Me.Mt_A_F_Forosh_Edit, Me.ToolStripSeparator20, Me.Mt_A_F_Anbar, Me.Mt_A_F_Tolid, Me.Mt_A_F_Tolid_Riz, Me.ToolStripSeparator22, Me.Mt_A_H_Kharid, Me.Mt_A_H_Forosh})
        Me.رسيدانبارToolStripMenuItem.Name = "رسيدانبارToolStripMenuItem"
        Me.رسيدانبارToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.رسيدانبارToolStripMenuItem.Text = "صدور فاكتور"
        '
        'Mt_A_F_Pish
        '
        Me.Mt_A_F_Pish.Name = "Mt_A_F_Pish"
        Me.Mt_A_F_Pish.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Pish.Text = "پيش فاكتور فروش"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(249, 6)
        '
        'Mt_A_F_Kharid
        '
        Me.Mt_A_F_Kharid.Name = "Mt_A_F_Kharid"
        Me.Mt_A_F_Kharid.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.Mt_A_F_Kharid.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Kharid.Text = "صدور فاكتور خريد"
        '
        'Mt_A_F_Kharid_Edit
        '
        Me.Mt_A_F_Kharid_Edit.Name = "Mt_A_F_Kharid_Edit"
        Me.Mt_A_F_Kharid_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F7), System.Windows.Forms.Keys)
        Me.Mt_A_F_Kharid_Edit.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Kharid_Edit.Text = "حذف و اصلاح فاكتور خريد"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(249, 6)
        '
        'Mt_A_F_Forosh
        '
        Me.Mt_A_F_Forosh.Name = "Mt_A_F_Forosh"
        Me.Mt_A_F_Forosh.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.Mt_A_F_Forosh.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Forosh.Text = "صدور فاكتور فروش"
        '
        'Mt_A_F_Forosh_Edit
        '
        Me.Mt_A_F_Forosh_Edit.Name = "Mt_A_F_Forosh_Edit"
        Me.Mt_A_F_Forosh_Edit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.Mt_A_F_Forosh_Edit.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Forosh_Edit.Text = "حذف و اصلاح فاكتور فروش"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(249, 6)
        '
        'Mt_A_F_Anbar
        '
        Me.Mt_A_F_Anbar.Name = "Mt_A_F_Anbar"
        Me.Mt_A_F_Anbar.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Anbar.Text = "حواله تبديل بين انبار"
        '
        'Mt_A_F_Tolid
        '
        Me.Mt_A_F_Tolid.Name = "Mt_A_F_Tolid"
        Me.Mt_A_F_Tolid.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Tolid.Text = "حواله توليد كالا"
        '
        'Mt_A_F_Tolid_Riz
        '
        Me.Mt_A_F_Tolid_Riz.Name = "Mt_A_F_Tolid_Riz"
        Me.Mt_A_F_Tolid_Riz.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_F_Tolid_Riz.Text = "حواله تولید جزء"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(249, 6)
        '
        'Mt_A_H_Kharid
        '
        Me.Mt_A_H_Kharid.Name = "Mt_A_H_Kharid"
        Me.Mt_A_H_Kharid.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_H_Kharid.Text = "رسید انبار"
        '
        'Mt_A_H_Forosh
        '
        Me.Mt_A_H_Forosh.Name = "Mt_A_H_Forosh"
        Me.Mt_A_H_Forosh.Size = New System.Drawing.Size(252, 22)
        Me.Mt_A_H_Forosh.Text = "حواله انبار"
        '
        'برگشتفاكتورToolStripMenuItem
        '
        Me.برگشتفاكتورToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_A_B_Kharid, Me.Mt_A_B_Forosh})
        Me.برگشتفاكتورToolStripMenuItem.Name = "برگشتفاكتورToolStripMenuItem"
        Me.برگشتفاكتورToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.برگشتفاكتورToolStripMenuItem.Text = "برگشت فاكتور"
        '
        'Mt_A_B_Kharid
        '
        Me.Mt_A_B_Kharid.Name = "Mt_A_B_Kharid"
        Me.Mt_A_B_Kharid.Size = New System.Drawing.Size(153, 22)
        Me.Mt_A_B_Kharid.Text = "برگشت از خريد"
        '
        'Mt_A_B_Forosh
        '
        Me.Mt_A_B_Forosh.Name = "Mt_A_B_Forosh"
        Me.Mt_A_B_Forosh.Size = New System.Drawing.Size(153, 22)
        Me.Mt_A_B_Forosh.Text = "برگشت از فروش"
        '
        'امكاناتToolStripMenuItem
        '
        Me.امكاناتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_A_S_Ghati, Me.Mt_A_S_Rialy, Me.ToolStripSeparator38, Me.Mt_A_S_Dore})
        Me.امكاناتToolStripMenuItem.Name = "امكاناتToolStripMenuItem"
        Me.امكاناتToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.امكاناتToolStripMenuItem.Text = "امكانات "
        '
        'Mt_A_S_Ghati
        '
        Me.Mt_A_S_Ghati.Name = "Mt_A_S_Ghati"
        Me.Mt_A_S_Ghati.Size = New System.Drawing.Size(185, 22)
        Me.Mt_A_S_Ghati.Text = "قطعي كردن اسناد انبار"
        '
        'Mt_A_S_Rialy
        '
        Me.Mt_A_S_Rialy.Name = "Mt_A_S_Rialy"
        Me.Mt_A_S_Rialy.Size = New System.Drawing.Size(185, 22)
        Me.Mt_A_S_Rialy.Text = "ريالي كردن اسناد انبار"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(182, 6)
        '
        'Mt_A_S_Dore
        '
        Me.Mt_A_S_Dore.Name = "Mt_A_S_Dore"
        Me.Mt_A_S_Dore.Size = New System.Drawing.Size(185, 22)
        Me.Mt_A_S_Dore.Text = "انتقال انبار به سال بعد"
        '
        'گزارشاتانبارToolStripMenuItem
        '
        Me.گزارشاتانبارToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_A_G_Report, Me.Mt_A_G_Kardex})
        Me.گزارشاتانبارToolStripMenuItem.Name = "گزارشاتانبارToolStripMenuItem"
        Me.گزارشاتانبارToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.گزارشاتانبارToolStripMenuItem.Text = "گزارشات انبار"
        '
        'Mt_A_G_Report
        '
        Me.Mt_A_G_Report.Name = "Mt_A_G_Report"
        Me.Mt_A_G_Report.Size = New System.Drawing.Size(166, 22)
        Me.Mt_A_G_Report.Text = "گزارش كلي انبار"
        '
        'Mt_A_G_Kardex
        '
        Me.Mt_A_G_Kardex.Name = "Mt_A_G_Kardex"
        Me.Mt_A_G_Kardex.Size = New System.Drawing.Size(166, 22)
        Me.Mt_A_G_Kardex.Text = "گزارش کاردکس کالا"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(139, 6)
        '
        'فاكتورخدماتToolStripMenuItem
        '
        Me.فاكتورخدماتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_KH_Khadamat})
        Me.فاكتورخدماتToolStripMenuItem.Name = "فاكتورخدماتToolStripMenuItem"
        Me.فاكتورخدماتToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.فاكتورخدماتToolStripMenuItem.Text = "فاكتور خدمات"
        '
        'Mt_KH_Khadamat
        '
        Me.Mt_KH_Khadamat.Name = "Mt_KH_Khadamat"
        Me.Mt_KH_Khadamat.Size = New System.Drawing.Size(141, 22)
        Me.Mt_KH_Khadamat.Text = "فاكتور خدمات"
        '
        'سامانهپيامكToolStripMenuItem1
        '
        Me.سامانهپيامكToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.سامانهپيامكToolStripMenuItem, Me.ToolStripSeparator32, Me.ایمیلToolStripMenuItem})
        Me.سامانهپيامكToolStripMenuItem1.Name = "سامانهپيامكToolStripMenuItem1"
        Me.سامانهپيامكToolStripMenuItem1.Size = New System.Drawing.Size(115, 26)
        Me.سامانهپيامكToolStripMenuItem1.Text = "سامانه اطلاع رسانی"
        '
        'سامانهپيامكToolStripMenuItem
        '
        Me.سامانهپيامكToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_SMS_Setting, Me.Mt_SMS_Modem_Setting, Me.Mt_CRM_SMS_Setting, Me.ToolStripSeparator24, Me.Mt_SMS_SendOne, Me.ToolStripSeparator29, Me.Mt_SMS_SendList, Me.ToolStripSeparator30, Me.Mt_SMS_SendBGN, Me.ToolStripSeparator31, Me.Mt_SMS_Recive, Me.Mt_SMS_Recive_List, Me.ToolStripSeparator34, Me.Mt_SMS_Send_List, Me.Mt_SMS_G_Send, Me.ToolStripSeparator37, Me.Mt_SMS_Send_All})
        Me.سامانهپيامكToolStripMenuItem.Name = "سامانهپيامكToolStripMenuItem"
        Me.سامانهپيامكToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.سامانهپيامكToolStripMenuItem.Text = "پیامک (SMS)"
        '
        'Mt_SMS_Setting
        '
        Me.Mt_SMS_Setting.Name = "Mt_SMS_Setting"
        Me.Mt_SMS_Setting.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Setting.Text = "تنظيمات سامانه اينترنتي"
        '
        'Mt_SMS_Modem_Setting
        '
        Me.Mt_SMS_Modem_Setting.Name = "Mt_SMS_Modem_Setting"
        Me.Mt_SMS_Modem_Setting.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Modem_Setting.Text = "تنظیمات مودم پیامک"
        '
        'Mt_CRM_SMS_Setting
        '
        Me.Mt_CRM_SMS_Setting.Name = "Mt_CRM_SMS_Setting"
        Me.Mt_CRM_SMS_Setting.Size = New System.Drawing.Size(196, 22)
        Me.Mt_CRM_SMS_Setting.Text = "تنظيمات پیامک هوشمند"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_SendOne
        '
        Me.Mt_SMS_SendOne.Name = "Mt_SMS_SendOne"
        Me.Mt_SMS_SendOne.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.Mt_SMS_SendOne.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_SendOne.Text = "ارسال پيام فوري"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_SendList
        '
        Me.Mt_SMS_SendList.Name = "Mt_SMS_SendList"
        Me.Mt_SMS_SendList.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_SendList.Text = "صندوق ارسال پيامها"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_SendBGN
        '
        Me.Mt_SMS_SendBGN.Name = "Mt_SMS_SendBGN"
        Me.Mt_SMS_SendBGN.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_SendBGN.Text = "بررسي وضيعت پيامها"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_Recive
        '
        Me.Mt_SMS_Recive.Name = "Mt_SMS_Recive"
        Me.Mt_SMS_Recive.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Recive.Text = "دریافت پیامکها از سامانه"
        '
        'Mt_SMS_Recive_List
        '
        Me.Mt_SMS_Recive_List.Name = "Mt_SMS_Recive_List"
        Me.Mt_SMS_Recive_List.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Recive_List.Text = "صندوق پیامهای دریافتی"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_Send_List
        '
        Me.Mt_SMS_Send_List.Name = "Mt_SMS_Send_List"
        Me.Mt_SMS_Send_List.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Send_List.Text = "پیامهای ارسالی"
        '
        'Mt_SMS_G_Send
        '
        Me.Mt_SMS_G_Send.Name = "Mt_SMS_G_Send"
        Me.Mt_SMS_G_Send.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_G_Send.Text = "گزارش پيامهاي ارسالي"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(193, 6)
        '
        'Mt_SMS_Send_All
        '
        Me.Mt_SMS_Send_All.Name = "Mt_SMS_Send_All"
        Me.Mt_SMS_Send_All.Size = New System.Drawing.Size(196, 22)
        Me.Mt_SMS_Send_All.Text = "ارسال گروهی پیامک"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(137, 6)
        '
        'ایمیلToolStripMenuItem
        '
        Me.ایمیلToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_Email_Setting, Me.Mt_Email_User, Me.ToolStripSeparator33, Me.Mt_Email_Recive, Me.ToolStripSeparator35, Me.Mt_Email_Send, Me.Mt_Email_Reciv_List, Me.Mt_Email_Send_List})
        Me.ایمیلToolStripMenuItem.Name = "ایمیلToolStripMenuItem"
        Me.ایمیلToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.ایمیلToolStripMenuItem.Text = "ایمیل (Email)"
        '
        'Mt_Email_Setting
        '
        Me.Mt_Email_Setting.Name = "Mt_Email_Setting"
        Me.Mt_Email_Setting.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_Setting.Text = "تنظیمات عمومی ایمیل"
        '
        'Mt_Email_User
        '
        Me.Mt_Email_User.Name = "Mt_Email_User"
        Me.Mt_Email_User.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_User.Text = "تنظيمات ايميل كاربران"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(183, 6)
        '
        'Mt_Email_Recive
        '
        Me.Mt_Email_Recive.Name = "Mt_Email_Recive"
        Me.Mt_Email_Recive.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_Recive.Text = "دریافت ایمیلها از سرور"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(183, 6)
        '
        'Mt_Email_Send
        '
        Me.Mt_Email_Send.Name = "Mt_Email_Send"
        Me.Mt_Email_Send.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.Mt_Email_Send.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_Send.Text = "ارسال ايميل"
        '
        'Mt_Email_Reciv_List
        '
        Me.Mt_Email_Reciv_List.Name = "Mt_Email_Reciv_List"
        Me.Mt_Email_Reciv_List.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_Reciv_List.Text = "ایمیلهای دریافتی"
        '
        'Mt_Email_Send_List
        '
        Me.Mt_Email_Send_List.Name = "Mt_Email_Send_List"
        Me.Mt_Email_Send_List.Size = New System.Drawing.Size(186, 22)
        Me.Mt_Email_Send_List.Text = "ایمیلهای ارسالی"
        '
        'مديريتToolStripMenuItem
        '
        Me.مديريتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_ST_Setting, Me.كاربرانToolStripMenuItem, Me.بانكاطلاعاتيToolStripMenuItem, Me.ToolStripSeparator40, Me.Mt_ST_Update, Me.Mt_ST_Server, Me.Mt_ST_About})
        Me.مديريتToolStripMenuItem.Name = "مديريتToolStripMenuItem"
        Me.مديريتToolStripMenuItem.Size = New System.Drawing.Size(57, 26)
        Me.مديريتToolStripMenuItem.Text = "مديريت"
        '
        'Mt_ST_Setting
        '
        Me.Mt_ST_Setting.Name = "Mt_ST_Setting"
        Me.Mt_ST_Setting.Size = New System.Drawing.Size(194, 22)
        Me.Mt_ST_Setting.Text = "تنظيمات نرم افزار"
        '
        'كاربرانToolStripMenuItem
        '
        Me.كاربرانToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_ST_U_Tarif, Me.Mt_ST_U_Change, Me.ToolStripSeparator7, Me.Mt_ST_U_Report})
        Me.كاربرانToolStripMenuItem.Name = "كاربرانToolStripMenuItem"
        Me.كاربرانToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.كاربرانToolStripMenuItem.Text = "كاربران"
        '
        'Mt_ST_U_Tarif
        '
        Me.Mt_ST_U_Tarif.Name = "Mt_ST_U_Tarif"
        Me.Mt_ST_U_Tarif.Size = New System.Drawing.Size(151, 22)
        Me.Mt_ST_U_Tarif.Text = "تعريف كاربران"
        '
        'Mt_ST_U_Change
        '
        Me.Mt_ST_U_Change.Name = "Mt_ST_U_Change"
        Me.Mt_ST_U_Change.Size = New System.Drawing.Size(151, 22)
        Me.Mt_ST_U_Change.Text = "تغییر رمز کاربر"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(148, 6)
        '
        'Mt_ST_U_Report
        '
        Me.Mt_ST_U_Report.Name = "Mt_ST_U_Report"
        Me.Mt_ST_U_Report.Size = New System.Drawing.Size(151, 22)
        Me.Mt_ST_U_Report.Text = "گزارشات كاربران"
        '
        'بانكاطلاعاتيToolStripMenuItem
        '
        Me.بانكاطلاعاتيToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mt_S_B_BackDore, Me.ToolStripSeparator8, Me.Mt_S_B_Restore, Me.ToolStripSeparator9, Me.Mt_S_B_Setting, Me.Mt_S_SQL, Me.Mt_S_Excel})
        Me.بانكاطلاعاتيToolStripMenuItem.Name = "بانكاطلاعاتيToolStripMenuItem"
        Me.بانكاطلاعاتيToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.بانكاطلاعاتيToolStripMenuItem.Text = "بانك اطلاعاتي"
        '
        'Mt_S_B_BackDore
        '
        Me.Mt_S_B_BackDore.Name = "Mt_S_B_BackDore"
        Me.Mt_S_B_BackDore.Size = New System.Drawing.Size(192, 22)
        Me.Mt_S_B_BackDore.Text = "پشتيبانگيري از دوره جاري"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(189, 6)
        '
        'Mt_S_B_Restore
        '
        Me.Mt_S_B_Restore.Name = "Mt_S_B_Restore"
        Me.Mt_S_B_Restore.Size = New System.Drawing.Size(192, 22)
        Me.Mt_S_B_Restore.Text = "بازيابي اطلاعات"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(189, 6)
        '
        'Mt_S_B_Setting
        '
        Me.Mt_S_B_Setting.Name = "Mt_S_B_Setting"
        Me.Mt_S_B_Setting.Size = New System.Drawing.Size(192, 22)
        Me.Mt_S_B_Setting.Text = "تنظيمات بانك اطلاعاتي"
        '
        'Mt_S_SQL
        '
        Me.Mt_S_SQL.Name = "Mt_S_SQL"
        Me.Mt_S_SQL.Size = New System.Drawing.Size(192, 22)
        Me.Mt_S_SQL.Text = "پردازشگر فرامین SQL"
        '
        'Mt_S_Excel
        '
        Me.Mt_S_Excel.Name = "Mt_S_Excel"
        Me.Mt_S_Excel.Size = New System.Drawing.Size(192, 22)
        Me.Mt_S_Excel.Text = "دریافت از روی اکسل"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(191, 6)
        '
        'Mt_ST_Update
        '
        Me.Mt_ST_Update.Name = "Mt_ST_Update"
        Me.Mt_ST_Update.Size = New System.Drawing.Size(194, 22)
        Me.Mt_ST_Update.Text = "دریافت آخرین بروزرسانی"
        '
        'Mt_ST_Server
        '
        Me.Mt_ST_Server.Name = "Mt_ST_Server"
        Me.Mt_ST_Server.Size = New System.Drawing.Size(194, 22)
        Me.Mt_ST_Server.Text = "دریافت تنظیمات از سرور"
        Me.Mt_ST_Server.Visible = False
        '
        'Mt_ST_About
        '
        Me.Mt_ST_About.Name = "Mt_ST_About"
        Me.Mt_ST_About.Size = New System.Drawing.Size(194, 22)
        Me.Mt_ST_About.Text = "درباره ما"
        '
        'خروجToolStripMenuItem1
        '
        Me.خروجToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MT_Exit})
        Me.خروجToolStripMenuItem1.Name = "خروجToolStripMenuItem1"
        Me.خروجToolStripMenuItem1.Size = New System.Drawing.Size(44, 26)
        Me.خروجToolStripMenuItem1.Text = "خروج"
        '
        'MT_Exit
        '
        Me.MT_Exit.Name = "MT_Exit"
        Me.MT_Exit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.MT_Exit.Size = New System.Drawing.Size(151, 22)
        Me.MT_Exit.Text = "خروج"
        '
        'CmSTryIcon
        '
        Me.CmSTryIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmsTryMax, Me.cmsTryExit})
        Me.CmSTryIcon.Name = "CmSTryIcon"
        Me.CmSTryIcon.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CmSTryIcon.Size = New System.Drawing.Size(157, 48)
        '
        'cmsTryMax
        '
        Me.cmsTryMax.Name = "cmsTryMax"
        Me.cmsTryMax.Size = New System.Drawing.Size(156, 22)
        Me.cmsTryMax.Text = "بازگشت به برنامه"
        '
        'cmsTryExit
        '
        Me.cmsTryExit.Name = "cmsTryExit"
        Me.cmsTryExit.Size = New System.Drawing.Size(156, 22)
        Me.cmsTryExit.Text = "خروج"
        '
        'TimTime
        '
        Me.TimTime.Enabled = True
        Me.TimTime.Interval = 1000
        '
        'CMS_Shortcut
        '
        Me.CMS_Shortcut.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CmM_Delete, Me.CmM_Edit})
        Me.CMS_Shortcut.Name = "ContextMenuStrip1"
        Me.CMS_Shortcut.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS_Shortcut.Size = New System.Drawing.Size(134, 48)
        '
        'CmM_Delete
        '
        Me.CmM_Delete.Name = "CmM_Delete"
        Me.CmM_Delete.Size = New System.Drawing.Size(133, 22)
        Me.CmM_Delete.Text = "حذف ميانبر"
        '
        'CmM_Edit
        '
        Me.CmM_Edit.Name = "CmM_Edit"
        Me.CmM_Edit.Size = New System.Drawing.Size(133, 22)
        Me.CmM_Edit.Text = "اصلاح ميانبر"
        '
        'Show_Panel
        '
        Me.Show_Panel.BackColor = System.Drawing.Color.SteelBlue
        Me.Show_Panel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Show_Panel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Show_Panel.Location = New System.Drawing.Point(0, 315)
        Me.Show_Panel.Name = "Show_Panel"
        Me.Show_Panel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Show_Panel.Size = New System.Drawing.Size(21, 31)
        Me.Show_Panel.TabIndex = 9
        Me.Show_Panel.Text = ">" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Show_Panel.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Report_Panel
        '
        Me.Report_Panel.BackColor = System.Drawing.Color.LightSlateGray
        Me.Report_Panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Report_Panel.Location = New System.Drawing.Point(27, 246)
        Me.Report_Panel.Name = "Report_Panel"
        Me.Report_Panel.Size = New System.Drawing.Size(210, 100)
        Me.Report_Panel.TabIndex = 7
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TL_Short_New, Me.TL_Short_Save, Me.TL_Short_Edit})
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(98, 30)
        Me.ToolStripStatusLabel2.Text = "مديريت ميانبرها"
        '
        'TL_Short_New
        '
        Me.TL_Short_New.Enabled = False
        Me.TL_Short_New.Name = "TL_Short_New"
        Me.TL_Short_New.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_New.Text = "كليد جديد"
        '
        'TL_Short_Save
        '
        Me.TL_Short_Save.Enabled = False
        Me.TL_Short_Save.Name = "TL_Short_Save"
        Me.TL_Short_Save.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_Save.Text = "ذخيره اصلاحات"
        '
        'TL_Short_Edit
        '
        Me.TL_Short_Edit.Name = "TL_Short_Edit"
        Me.TL_Short_Edit.Size = New System.Drawing.Size(187, 22)
        Me.TL_Short_Edit.Text = "اصلاح و جابجايي كليدها"
        '
        'TssTime
        '
        Me.TssTime.AutoSize = False
        Me.TssTime.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TssTime.ForeColor = System.Drawing.Color.White
        Me.TssTime.Name = "TssTime"
        Me.TssTime.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TssTime.Size = New System.Drawing.Size(102, 27)
        Me.TssTime.Text = "08:45:10 ق.ظ"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(40, 27)
        Me.ToolStripStatusLabel3.Text = "           "
        '
        'TslUser
        '
        Me.TslUser.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TslUser.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.TslUser.Name = "TslUser"
        Me.TslUser.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TslUser.Size = New System.Drawing.Size(89, 27)
        Me.TslUser.Text = "كاربر: نمونه"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(40, 27)
        Me.ToolStripStatusLabel4.Text = "           "
        '
        'TslDate
        '
        Me.TslDate.Font = New System.Drawing.Font("Titr", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TslDate.ForeColor = System.Drawing.Color.LightBlue
        Me.TslDate.Name = "TslDate"
        Me.TslDate.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TslDate.Size = New System.Drawing.Size(150, 27)
        Me.TslDate.Text = "دوشنبه 25 مرداد 1385"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 27)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.SteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.TssTime, Me.ToolStripStatusLabel3, Me.TslUser, Me.ToolStripStatusLabel4, Me.TslDate, Me.ToolStripStatusLabel1, Me.TSL_Update, Me.ToolStripStatusLabel5, Me.TTS_Dore, Me.TTS_Find})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 499)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.Size = New System.Drawing.Size(887, 32)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSL_Update
        '
        Me.TSL_Update.BackColor = System.Drawing.Color.Red
        Me.TSL_Update.Font = New System.Drawing.Font("B Titr", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TSL_Update.ForeColor = System.Drawing.Color.Black
        Me.TSL_Update.Name = "TSL_Update"
        Me.TSL_Update.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TSL_Update.Size = New System.Drawing.Size(62, 27)
        Me.TSL_Update.Text = "524110"
        Me.TSL_Update.Visible = False
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(152, 27)
        Me.ToolStripStatusLabel5.Spring = True
        '
        'TTS_Dore
        '
        Me.TTS_Dore.Image = CType(resources.GetObject("TTS_Dore.Image"), System.Drawing.Image)
        Me.TTS_Dore.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TTS_Dore.Name = "TTS_Dore"
        Me.TTS_Dore.Size = New System.Drawing.Size(144, 30)
        Me.TTS_Dore.Text = "شركت نمونه"
        '
        'TTS_Find
        '
        Me.TTS_Find.BackgroundImage = My.Resources.Resources.interact1
        Me.TTS_Find.Image = My.Resources.Resources.interact1
        Me.TTS_Find.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TTS_Find.Name = "TTS_Find"
        Me.TTS_Find.Size = New System.Drawing.Size(57, 27)
        Me.TTS_Find.Text = "جستجو"
        '
        'notifyIcon1
        '
        Me.notifyIcon1.ContextMenuStrip = Me.CmSTryIcon
        Me.notifyIcon1.Text = "نرم افزار جامع حسابداري سررسيد"
        '
        'timSMSMSG
        '
        Me.timSMSMSG.Interval = 10
        '
        'timSMSRead
        '
        Me.timSMSRead.Enabled = True
        Me.timSMSRead.Interval = 1000
        '
        'Z_Email1
        '
        Me.Z_Email1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Email1.Location = New System.Drawing.Point(563, 33)
        Me.Z_Email1.Name = "Z_Email1"
        Me.Z_Email1.Size = New System.Drawing.Size(318, 120)
        Me.Z_Email1.TabIndex = 14
        Me.Z_Email1.Z_Find_Email_String = Nothing
        Me.Z_Email1.Z_Progress_Value_Recive = 100
        Me.Z_Email1.Z_Progress_Value_Send = -1
        '
        'CMS_Report
        '
        Me.CMS_Report.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_SR_Del, Me.TS_SR_Edit})
        Me.CMS_Report.Name = "ContextMenuStrip1"
        Me.CMS_Report.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS_Report.Size = New System.Drawing.Size(138, 48)
        '
        'TS_SR_Del
        '
        Me.TS_SR_Del.Name = "TS_SR_Del"
        Me.TS_SR_Del.Size = New System.Drawing.Size(137, 22)
        Me.TS_SR_Del.Text = "حذف گزارش"
        '
        'TS_SR_Edit
        '
        Me.TS_SR_Edit.Name = "TS_SR_Edit"
        Me.TS_SR_Edit.Size = New System.Drawing.Size(137, 22)
        Me.TS_SR_Edit.Text = "اصلاح گزارش"
        '
        'Z_SMS1
        '
        Me.Z_SMS1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_SMS1.Location = New System.Drawing.Point(563, 161)
        Me.Z_SMS1.Name = "Z_SMS1"
        Me.Z_SMS1.Size = New System.Drawing.Size(318, 120)
        Me.Z_SMS1.SQL_User_List = "Select Code_User,Name_User From User_Setting Where BGN = 1"
        Me.Z_SMS1.TabIndex = 16
        Me.Z_SMS1.Z_Progress_Value = -1
        '
        'mt_HS_Import_Excell
        '
        Me.mt_HS_Import_Excell.Name = "mt_HS_Import_Excell"
        Me.mt_HS_Import_Excell.Size = New System.Drawing.Size(226, 22)
        Me.mt_HS_Import_Excell.Text = "ایمپورت اسناد"
        '
        'MdiMainForm
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(887, 531)
        Me.Controls.Add(Me.Z_SMS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Show_Panel)
        Me.Controls.Add(Me.Z_Email1)
        Me.Controls.Add(Me.Report_Panel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = True
        Me.MinimizeBox = True
        Me.Name = "MdiMainForm"
        Me.ShowInTaskbar = True
        Me.Text = "نرم افزار جامع حسابداري  سررسيد"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.CmSTryIcon.ResumeLayout(False)
        Me.CMS_Shortcut.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.CMS_Report.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
