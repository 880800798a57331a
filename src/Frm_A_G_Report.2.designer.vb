Partial Class Frm_A_G_Report
    Inherits ESH.Tools.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSaveRepor = New System.Windows.Forms.Button()
        Me.cmd_Report_Faktor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CMB_Report = New RALVELIN.Tools.ComboBox()
        Me.CHB_Morakab = New RALVELIN.Tools.Checkbox()
        Me.CHB_Code = New RALVELIN.Tools.Checkbox()
        Me.TxTCode1 = New RALVELIN.Tools.Textbox()
        Me.TxTCode2 = New RALVELIN.Tools.Textbox()
        Me.CHB_Date = New RALVELIN.Tools.Checkbox()
        Me.lblAz1 = New System.Windows.Forms.Label()
        Me.lblAz2 = New System.Windows.Forms.Label()
        Me.lblTa2 = New System.Windows.Forms.Label()
        Me.lblTa1 = New System.Windows.Forms.Label()
        Me.CHB_NoeSanad = New RALVELIN.Tools.Checkbox()
        Me.CHB_User = New RALVELIN.Tools.Checkbox()
        Me.CHB_Zero = New RALVELIN.Tools.Checkbox()
        Me.CHB_Perid = New RALVELIN.Tools.Checkbox()
        Me.CMB_Noe = New RALVELIN.Tools.ComboBox()
        Me.CMB_User = New RALVELIN.Tools.ComboBox()
        Me.lblTa11 = New System.Windows.Forms.Label()
        Me.CHB_Kala = New RALVELIN.Tools.Checkbox()
        Me.lblAz11 = New System.Windows.Forms.Label()
        Me.lblTa17 = New System.Windows.Forms.Label()
        Me.CHB_Anbar = New RALVELIN.Tools.Checkbox()
        Me.lblAz17 = New System.Windows.Forms.Label()
        Me.lblTa12 = New System.Windows.Forms.Label()
        Me.CHB_Vahed = New RALVELIN.Tools.Checkbox()
        Me.lblAz12 = New System.Windows.Forms.Label()
        Me.lblTa13 = New System.Windows.Forms.Label()
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox()
        Me.lblAz13 = New System.Windows.Forms.Label()
        Me.lblTa16 = New System.Windows.Forms.Label()
        Me.CHB_NoeKala = New RALVELIN.Tools.Checkbox()
        Me.lblAz16 = New System.Windows.Forms.Label()
        Me.lblTa14 = New System.Windows.Forms.Label()
        Me.CHB_Tabaghe = New RALVELIN.Tools.Checkbox()
        Me.lblAz14 = New System.Windows.Forms.Label()
        Me.CMB_Faktor = New RALVELIN.Tools.ComboBox()
        Me.CHB_Faktor = New RALVELIN.Tools.Checkbox()
        Me.lblTa3 = New System.Windows.Forms.Label()
        Me.txtMojody2 = New RALVELIN.Tools.Textbox()
        Me.txtMojody1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Mojody = New RALVELIN.Tools.Checkbox()
        Me.lblAz3 = New System.Windows.Forms.Label()
        Me.Z_S_Groh1 = New RALVELIN.Tools.Z_Groh()
        Me.Z_S_Groh2 = New RALVELIN.Tools.Z_Groh()
        Me.lblPersonTA = New System.Windows.Forms.Label()
        Me.CHB_Person = New RALVELIN.Tools.Checkbox()
        Me.lblPersonAz = New System.Windows.Forms.Label()
        Me.lblSanad_Ta = New System.Windows.Forms.Label()
        Me.txtSanad2 = New RALVELIN.Tools.Textbox()
        Me.txtSanad1 = New RALVELIN.Tools.Textbox()
        Me.CHB_Sanad = New RALVELIN.Tools.Checkbox()
        Me.lblSanad_Az = New System.Windows.Forms.Label()
        Me.CMB_Maliat = New RALVELIN.Tools.ComboBox()
        Me.CHB_Maliat = New RALVELIN.Tools.Checkbox()
        Me.Z_Person2 = New Sarresid.z_SH()
        Me.Z_Person1 = New Sarresid.z_SH()
        Me.Z_S_Tabaghe2 = New Sarresid.z_SH()
        Me.Z_S_Noe2 = New Sarresid.z_Select()
        Me.Z_S_Vahed2 = New Sarresid.z_Select()
        Me.Z_S_Anbar2 = New Sarresid.z_SH()
        Me.Z_S_Tabaghe1 = New Sarresid.z_SH()
        Me.Z_S_Noe1 = New Sarresid.z_Select()
        Me.Z_S_Vahed1 = New Sarresid.z_Select()
        Me.Z_S_Anbar1 = New Sarresid.z_SH()
        Me.Z_S_Kala2 = New Sarresid.z_SH()
        Me.Z_S_Kala1 = New Sarresid.z_SH()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.lblta_SG = New System.Windows.Forms.Label()
        Me.CHB_S_Groh = New RALVELIN.Tools.Checkbox()
        Me.lblaz_SG = New System.Windows.Forms.Label()
        Me.lblTa_SR = New System.Windows.Forms.Label()
        Me.CHB_S_Raste = New RALVELIN.Tools.Checkbox()
        Me.lblaz_SR = New System.Windows.Forms.Label()
        Me.Z_SL_Groh1 = New Sarresid.z_Select()
        Me.Z_SL_Raste1 = New Sarresid.z_Select()
        Me.Z_SL_Groh2 = New Sarresid.z_Select()
        Me.Z_SL_Raste2 = New Sarresid.z_Select()
        Me.CHB_Shobe = New RALVELIN.Tools.Checkbox()
        Me.Z_SH_Shobe = New Sarresid.z_SH()
        Me.lblTa6 = New System.Windows.Forms.Label()
        Me.lblTa5 = New System.Windows.Forms.Label()
        Me.lblAz6 = New System.Windows.Forms.Label()
        Me.lblAz5 = New System.Windows.Forms.Label()
        Me.CHB_Hazine = New RALVELIN.Tools.Checkbox()
        Me.CHB_Project = New RALVELIN.Tools.Checkbox()
        Me.Z_Hazineh2 = New Sarresid.z_Select()
        Me.Z_Project2 = New Sarresid.z_Select()
        Me.Z_Hazineh1 = New Sarresid.z_Select()
        Me.Z_Project1 = New Sarresid.z_Select()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdReport
        '
        Me.CmdReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdReport.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdReport.Location = New System.Drawing.Point(910, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 0
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گزارشات آ" & _
                "ماده خواهند شد")
        Me.CmdReport.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSaveRepor
        '
        Me.CmdSaveRepor.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSaveRepor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSaveRepor.Location = New System.Drawing.Point(135, 24)
        Me.CmdSaveRepor.Name = "CmdSaveRepor"
        Me.CmdSaveRepor.Size = New System.Drawing.Size(142, 35)
        Me.CmdSaveRepor.TabIndex = 4
        Me.CmdSaveRepor.Text = "ذخيره گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdSaveRepor, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اط" & _
                "لاعاتي ذخيره مي شوند")
        Me.CmdSaveRepor.UseVisualStyleBackColor = False
        '
        'cmd_Report_Faktor
        '
        Me.cmd_Report_Faktor.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Report_Faktor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Report_Faktor.Location = New System.Drawing.Point(518, 24)
        Me.cmd_Report_Faktor.Name = "cmd_Report_Faktor"
        Me.cmd_Report_Faktor.Size = New System.Drawing.Size(142, 35)
        Me.cmd_Report_Faktor.TabIndex = 2
        Me.cmd_Report_Faktor.Text = "گزارش فاكتورها"
        Me.ToltHelp.SetToolTip(Me.cmd_Report_Faktor, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اط" & _
                "لاعاتي ذخيره مي شوند")
        Me.cmd_Report_Faktor.UseVisualStyleBackColor = False
        Me.cmd_Report_Faktor.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cmd_Report_Faktor)
        Me.GroupBox1.Controls.Add(Me.CmdSaveRepor)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CMB_Report)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Controls.Add(Me.CHB_Morakab)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 548)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1020, 68)
        Me.GroupBox1.TabIndex = 50
        Me.GroupBox1.TabStop = False
        '
        'CMB_Report
        '
        Me.CMB_Report.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Report.FormattingEnabled = True
        Me.CMB_Report.IS_NextFocus = True
        Me.CMB_Report.Items.AddRange(New Object() {"گزارش موجودي كالا", "گزارش موجودي ريالي كالا", "گزارش فاکتورها", "گزارش موجودي مبلغ دار", "گزارش موجودي 8 ستونی"})
        Me.CMB_Report.Location = New System.Drawing.Point(666, 24)
        Me.CMB_Report.Name = "CMB_Report"
        Me.CMB_Report.Size = New System.Drawing.Size(231, 37)
        Me.CMB_Report.TabIndex = 1
        Me.CMB_Report.Value = -1
        '
        'CHB_Morakab
        '
        Me.CHB_Morakab.AutoSize = True
        Me.CHB_Morakab.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Morakab.IS_NextFocus = True
        Me.CHB_Morakab.Location = New System.Drawing.Point(309, 24)
        Me.CHB_Morakab.Name = "CHB_Morakab"
        Me.CHB_Morakab.Size = New System.Drawing.Size(170, 33)
        Me.CHB_Morakab.TabIndex = 3
        Me.CHB_Morakab.Text = "انتخاب كالاهاي مركب"
        Me.CHB_Morakab.UseVisualStyleBackColor = False
        Me.CHB_Morakab.Visible = False
        '
        'CHB_Code
        '
        Me.CHB_Code.AutoSize = True
        Me.CHB_Code.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Code.IS_NextFocus = True
        Me.CHB_Code.Location = New System.Drawing.Point(410, 150)
        Me.CHB_Code.Name = "CHB_Code"
        Me.CHB_Code.Size = New System.Drawing.Size(115, 33)
        Me.CHB_Code.TabIndex = 28
        Me.CHB_Code.Text = "شماره فاكتور:"
        Me.CHB_Code.UseVisualStyleBackColor = False
        '
        'TxTCode1
        '
        Me.TxTCode1.Enabled = False
        Me.TxTCode1.IS_NextFocus = True
        Me.TxTCode1.IS_No_Clear = False
        Me.TxTCode1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.TxTCode1.IS_Validate = False
        Me.TxTCode1.Location = New System.Drawing.Point(208, 148)
        Me.TxTCode1.MaxLength = 7
        Me.TxTCode1.Name = "TxTCode1"
        Me.TxTCode1.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode1.TabIndex = 29
        Me.TxTCode1.Value = ""
        '
        'TxTCode2
        '
        Me.TxTCode2.Enabled = False
        Me.TxTCode2.IS_NextFocus = True
        Me.TxTCode2.IS_No_Clear = False
        Me.TxTCode2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.TxTCode2.IS_Validate = False
        Me.TxTCode2.Location = New System.Drawing.Point(12, 148)
        Me.TxTCode2.MaxLength = 7
        Me.TxTCode2.Name = "TxTCode2"
        Me.TxTCode2.Size = New System.Drawing.Size(163, 36)
        Me.TxTCode2.TabIndex = 30
        Me.TxTCode2.Value = ""
        '
        'CHB_Date
        '
        Me.CHB_Date.AutoSize = True
        Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Date.IS_NextFocus = True
        Me.CHB_Date.Location = New System.Drawing.Point(429, 321)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(96, 33)
        Me.CHB_Date.TabIndex = 37
        Me.CHB_Date.Text = "تاريخ ثبت:"
        Me.CHB_Date.UseVisualStyleBackColor = False
        '
        'lblAz1
        '
        Me.lblAz1.AutoSize = True
        Me.lblAz1.BackColor = System.Drawing.Color.Transparent
        Me.lblAz1.Enabled = False
        Me.lblAz1.Location = New System.Drawing.Point(377, 152)
        Me.lblAz1.Name = "lblAz1"
        Me.lblAz1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz1.Size = New System.Drawing.Size(23, 29)
        Me.lblAz1.TabIndex = 40
        Me.lblAz1.Text = "از"
        '
        'lblAz2
        '
        Me.lblAz2.AutoSize = True
        Me.lblAz2.BackColor = System.Drawing.Color.Transparent
        Me.lblAz2.Enabled = False
        Me.lblAz2.Location = New System.Drawing.Point(377, 323)
        Me.lblAz2.Name = "lblAz2"
        Me.lblAz2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz2.Size = New System.Drawing.Size(23, 29)
        Me.lblAz2.TabIndex = 55
        Me.lblAz2.Text = "از"
        '
        'lblTa2
        '
        Me.lblTa2.AutoSize = True
        Me.lblTa2.BackColor = System.Drawing.Color.Transparent
        Me.lblTa2.Enabled = False
        Me.lblTa2.Location = New System.Drawing.Point(180, 323)
        Me.lblTa2.Name = "lblTa2"
        Me.lblTa2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa2.Size = New System.Drawing.Size(22, 29)
        Me.lblTa2.TabIndex = 57
        Me.lblTa2.Text = "تا"
        '
        'lblTa1
        '
        Me.lblTa1.AutoSize = True
        Me.lblTa1.BackColor = System.Drawing.Color.Transparent
        Me.lblTa1.Enabled = False
        Me.lblTa1.Location = New System.Drawing.Point(180, 152)
        Me.lblTa1.Name = "lblTa1"
        Me.lblTa1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa1.Size = New System.Drawing.Size(22, 29)
        Me.lblTa1.TabIndex = 42
        Me.lblTa1.Text = "تا"
        '
        'CHB_NoeSanad
        '
        Me.CHB_NoeSanad.AutoSize = True
        Me.CHB_NoeSanad.BackColor = System.Drawing.Color.Transparent
        Me.CHB_NoeSanad.IS_NextFocus = True
        Me.CHB_NoeSanad.Location = New System.Drawing.Point(165, 378)
        Me.CHB_NoeSanad.Name = "CHB_NoeSanad"
        Me.CHB_NoeSanad.Size = New System.Drawing.Size(87, 33)
        Me.CHB_NoeSanad.TabIndex = 42
        Me.CHB_NoeSanad.Text = "نوع سند:"
        Me.CHB_NoeSanad.UseVisualStyleBackColor = False
        '
        'CHB_User
        '
        Me.CHB_User.AutoSize = True
        Me.CHB_User.BackColor = System.Drawing.Color.Transparent
        Me.CHB_User.IS_NextFocus = True
        Me.CHB_User.Location = New System.Drawing.Point(409, 378)
        Me.CHB_User.Name = "CHB_User"
        Me.CHB_User.Size = New System.Drawing.Size(116, 33)
        Me.CHB_User.TabIndex = 40
        Me.CHB_User.Text = "سطح كاربري:"
        Me.CHB_User.UseVisualStyleBackColor = False
        '
        'CHB_Zero
        '
        Me.CHB_Zero.AutoSize = True
        Me.CHB_Zero.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Zero.IS_NextFocus = True
        Me.CHB_Zero.Location = New System.Drawing.Point(831, 435)
        Me.CHB_Zero.Name = "CHB_Zero"
        Me.CHB_Zero.Size = New System.Drawing.Size(201, 33)
        Me.CHB_Zero.TabIndex = 44
        Me.CHB_Zero.Text = "فقط كالاهاي داراي موجودي"
        Me.CHB_Zero.UseVisualStyleBackColor = False
        '
        'CHB_Perid
        '
        Me.CHB_Perid.AutoSize = True
        Me.CHB_Perid.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Perid.IS_NextFocus = True
        Me.CHB_Perid.Location = New System.Drawing.Point(647, 435)
        Me.CHB_Perid.Name = "CHB_Perid"
        Me.CHB_Perid.Size = New System.Drawing.Size(172, 33)
        Me.CHB_Perid.TabIndex = 45
        Me.CHB_Perid.Text = "فقط كالاهاي با گردش "
        Me.CHB_Perid.UseVisualStyleBackColor = False
        '
        'CMB_Noe
        '
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.Enabled = False
        Me.CMB_Noe.FormattingEnabled = True
        Me.CMB_Noe.IS_NextFocus = True
        Me.CMB_Noe.Items.AddRange(New Object() {"فاکتورهای موقت", "فاكتورهاي قطعي", "فاكتورهاي ريالي"})
        Me.CMB_Noe.Location = New System.Drawing.Point(12, 376)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(141, 37)
        Me.CMB_Noe.TabIndex = 43
        Me.CMB_Noe.Value = -1
        '
        'CMB_User
        '
        Me.CMB_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_User.Enabled = False
        Me.CMB_User.FormattingEnabled = True
        Me.CMB_User.IS_NextFocus = True
        Me.CMB_User.Location = New System.Drawing.Point(264, 376)
        Me.CMB_User.Name = "CMB_User"
        Me.CMB_User.Size = New System.Drawing.Size(135, 37)
        Me.CMB_User.TabIndex = 41
        Me.CMB_User.Value = -1
        '
        'lblTa11
        '
        Me.lblTa11.AutoSize = True
        Me.lblTa11.BackColor = System.Drawing.Color.Transparent
        Me.lblTa11.Enabled = False
        Me.lblTa11.Location = New System.Drawing.Point(701, 38)
        Me.lblTa11.Name = "lblTa11"
        Me.lblTa11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa11.Size = New System.Drawing.Size(22, 29)
        Me.lblTa11.TabIndex = 2
        Me.lblTa11.Text = "تا"
        '
        'CHB_Kala
        '
        Me.CHB_Kala.AutoSize = True
        Me.CHB_Kala.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Kala.IS_NextFocus = True
        Me.CHB_Kala.Location = New System.Drawing.Point(954, 36)
        Me.CHB_Kala.Name = "CHB_Kala"
        Me.CHB_Kala.Size = New System.Drawing.Size(78, 33)
        Me.CHB_Kala.TabIndex = 0
        Me.CHB_Kala.Text = "كد كالا:"
        Me.CHB_Kala.UseVisualStyleBackColor = False
        '
        'lblAz11
        '
        Me.lblAz11.AutoSize = True
        Me.lblAz11.BackColor = System.Drawing.Color.Transparent
        Me.lblAz11.Enabled = False
        Me.lblAz11.Location = New System.Drawing.Point(898, 38)
        Me.lblAz11.Name = "lblAz11"
        Me.lblAz11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz11.Size = New System.Drawing.Size(23, 29)
        Me.lblAz11.TabIndex = 1
        Me.lblAz11.Text = "از"
        '
        'lblTa17
        '
        Me.lblTa17.AutoSize = True
        Me.lblTa17.BackColor = System.Drawing.Color.Transparent
        Me.lblTa17.Enabled = False
        Me.lblTa17.Location = New System.Drawing.Point(701, 323)
        Me.lblTa17.Name = "lblTa17"
        Me.lblTa17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa17.Size = New System.Drawing.Size(22, 29)
        Me.lblTa17.TabIndex = 28
        Me.lblTa17.Text = "تا"
        '
        'CHB_Anbar
        '
        Me.CHB_Anbar.AutoSize = True
        Me.CHB_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Anbar.IS_NextFocus = True
        Me.CHB_Anbar.Location = New System.Drawing.Point(951, 321)
        Me.CHB_Anbar.Name = "CHB_Anbar"
        Me.CHB_Anbar.Size = New System.Drawing.Size(81, 33)
        Me.CHB_Anbar.TabIndex = 16
        Me.CHB_Anbar.Text = "كد انبار:"
        Me.CHB_Anbar.UseVisualStyleBackColor = False
        '
        'lblAz17
        '
        Me.lblAz17.AutoSize = True
        Me.lblAz17.BackColor = System.Drawing.Color.Transparent
        Me.lblAz17.Enabled = False
        Me.lblAz17.Location = New System.Drawing.Point(898, 323)
        Me.lblAz17.Name = "lblAz17"
        Me.lblAz17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz17.Size = New System.Drawing.Size(23, 29)
        Me.lblAz17.TabIndex = 26
        Me.lblAz17.Text = "از"
        '
        'lblTa12
        '
        Me.lblTa12.AutoSize = True
        Me.lblTa12.BackColor = System.Drawing.Color.Transparent
        Me.lblTa12.Enabled = False
        Me.lblTa12.Location = New System.Drawing.Point(701, 95)
        Me.lblTa12.Name = "lblTa12"
        Me.lblTa12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa12.Size = New System.Drawing.Size(22, 29)
        Me.lblTa12.TabIndex = 8
        Me.lblTa12.Text = "تا"
        '
        'CHB_Vahed
        '
        Me.CHB_Vahed.AutoSize = True
        Me.CHB_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Vahed.IS_NextFocus = True
        Me.CHB_Vahed.Location = New System.Drawing.Point(914, 93)
        Me.CHB_Vahed.Name = "CHB_Vahed"
        Me.CHB_Vahed.Size = New System.Drawing.Size(118, 33)
        Me.CHB_Vahed.TabIndex = 4
        Me.CHB_Vahed.Text = "واحد شمارش:"
        Me.CHB_Vahed.UseVisualStyleBackColor = False
        '
        'lblAz12
        '
        Me.lblAz12.AutoSize = True
        Me.lblAz12.BackColor = System.Drawing.Color.Transparent
        Me.lblAz12.Enabled = False
        Me.lblAz12.Location = New System.Drawing.Point(898, 95)
        Me.lblAz12.Name = "lblAz12"
        Me.lblAz12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz12.Size = New System.Drawing.Size(23, 29)
        Me.lblAz12.TabIndex = 6
        Me.lblAz12.Text = "از"
        '
        'lblTa13
        '
        Me.lblTa13.AutoSize = True
        Me.lblTa13.BackColor = System.Drawing.Color.Transparent
        Me.lblTa13.Enabled = False
        Me.lblTa13.Location = New System.Drawing.Point(701, 152)
        Me.lblTa13.Name = "lblTa13"
        Me.lblTa13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa13.Size = New System.Drawing.Size(22, 29)
        Me.lblTa13.TabIndex = 13
        Me.lblTa13.Text = "تا"
        '
        'CHB_Groh
        '
        Me.CHB_Groh.AutoSize = True
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(941, 150)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(91, 33)
        Me.CHB_Groh.TabIndex = 7
        Me.CHB_Groh.Text = "گروه كالا:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'lblAz13
        '
        Me.lblAz13.AutoSize = True
        Me.lblAz13.BackColor = System.Drawing.Color.Transparent
        Me.lblAz13.Enabled = False
        Me.lblAz13.Location = New System.Drawing.Point(898, 152)
        Me.lblAz13.Name = "lblAz13"
        Me.lblAz13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz13.Size = New System.Drawing.Size(23, 29)
        Me.lblAz13.TabIndex = 11
        Me.lblAz13.Text = "از"
        '
        'lblTa16
        '
        Me.lblTa16.AutoSize = True
        Me.lblTa16.BackColor = System.Drawing.Color.Transparent
        Me.lblTa16.Enabled = False
        Me.lblTa16.Location = New System.Drawing.Point(701, 266)
        Me.lblTa16.Name = "lblTa16"
        Me.lblTa16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa16.Size = New System.Drawing.Size(22, 29)
        Me.lblTa16.TabIndex = 23
        Me.lblTa16.Text = "تا"
        '
        'CHB_NoeKala
        '
        Me.CHB_NoeKala.AutoSize = True
        Me.CHB_NoeKala.BackColor = System.Drawing.Color.Transparent
        Me.CHB_NoeKala.IS_NextFocus = True
        Me.CHB_NoeKala.Location = New System.Drawing.Point(952, 264)
        Me.CHB_NoeKala.Name = "CHB_NoeKala"
        Me.CHB_NoeKala.Size = New System.Drawing.Size(80, 33)
        Me.CHB_NoeKala.TabIndex = 13
        Me.CHB_NoeKala.Text = "نوع كالا:"
        Me.CHB_NoeKala.UseVisualStyleBackColor = False
        '
        'lblAz16
        '
        Me.lblAz16.AutoSize = True
        Me.lblAz16.BackColor = System.Drawing.Color.Transparent
        Me.lblAz16.Enabled = False
        Me.lblAz16.Location = New System.Drawing.Point(898, 266)
        Me.lblAz16.Name = "lblAz16"
        Me.lblAz16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz16.Size = New System.Drawing.Size(23, 29)
        Me.lblAz16.TabIndex = 21
        Me.lblAz16.Text = "از"
        '
        'lblTa14
        '
        Me.lblTa14.AutoSize = True
        Me.lblTa14.BackColor = System.Drawing.Color.Transparent
        Me.lblTa14.Enabled = False
        Me.lblTa14.Location = New System.Drawing.Point(701, 209)
        Me.lblTa14.Name = "lblTa14"
        Me.lblTa14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa14.Size = New System.Drawing.Size(22, 29)
        Me.lblTa14.TabIndex = 18
        Me.lblTa14.Text = "تا"
        '
        'CHB_Tabaghe
        '
        Me.CHB_Tabaghe.AutoSize = True
        Me.CHB_Tabaghe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Tabaghe.IS_NextFocus = True
        Me.CHB_Tabaghe.Location = New System.Drawing.Point(920, 207)
        Me.CHB_Tabaghe.Name = "CHB_Tabaghe"
        Me.CHB_Tabaghe.Size = New System.Drawing.Size(112, 33)
        Me.CHB_Tabaghe.TabIndex = 10
        Me.CHB_Tabaghe.Text = "طبقه حساب:"
        Me.CHB_Tabaghe.UseVisualStyleBackColor = False
        '
        'lblAz14
        '
        Me.lblAz14.AutoSize = True
        Me.lblAz14.BackColor = System.Drawing.Color.Transparent
        Me.lblAz14.Enabled = False
        Me.lblAz14.Location = New System.Drawing.Point(898, 209)
        Me.lblAz14.Name = "lblAz14"
        Me.lblAz14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz14.Size = New System.Drawing.Size(23, 29)
        Me.lblAz14.TabIndex = 16
        Me.lblAz14.Text = "از"
        '
        'CMB_Faktor
        '
        Me.CMB_Faktor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Faktor.Enabled = False
        Me.CMB_Faktor.FormattingEnabled = True
        Me.CMB_Faktor.IS_NextFocus = True
        Me.CMB_Faktor.Items.AddRange(New Object() {"فاکتور خرید", "فاکتور فروش", "برگشت از خرید", "برگشت از فروش", "حواله تولید", "حواله تولید جزء", "انتقال بین انبار"})
        Me.CMB_Faktor.Location = New System.Drawing.Point(12, 433)
        Me.CMB_Faktor.Name = "CMB_Faktor"
        Me.CMB_Faktor.Size = New System.Drawing.Size(214, 37)
        Me.CMB_Faktor.TabIndex = 49
        Me.CMB_Faktor.Value = -1
        '
        'CHB_Faktor
        '
        Me.CHB_Faktor.AutoSize = True
        Me.CHB_Faktor.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Faktor.IS_NextFocus = True
        Me.CHB_Faktor.Location = New System.Drawing.Point(227, 435)
        Me.CHB_Faktor.Name = "CHB_Faktor"
        Me.CHB_Faktor.Size = New System.Drawing.Size(97, 33)
        Me.CHB_Faktor.TabIndex = 48
        Me.CHB_Faktor.Text = "نوع فاکتور:"
        Me.CHB_Faktor.UseVisualStyleBackColor = False
        '
        'lblTa3
        '
        Me.lblTa3.AutoSize = True
        Me.lblTa3.BackColor = System.Drawing.Color.Transparent
        Me.lblTa3.Enabled = False
        Me.lblTa3.Location = New System.Drawing.Point(180, 209)
        Me.lblTa3.Name = "lblTa3"
        Me.lblTa3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa3.Size = New System.Drawing.Size(22, 29)
        Me.lblTa3.TabIndex = 47
        Me.lblTa3.Text = "تا"
        '
        'txtMojody2
        '
        Me.txtMojody2.Enabled = False
        Me.txtMojody2.IS_NextFocus = True
        Me.txtMojody2.IS_No_Clear = False
        Me.txtMojody2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.txtMojody2.IS_Validate = False
        Me.txtMojody2.Location = New System.Drawing.Point(12, 205)
        Me.txtMojody2.MaxLength = 7
        Me.txtMojody2.Name = "txtMojody2"
        Me.txtMojody2.Size = New System.Drawing.Size(163, 36)
        Me.txtMojody2.TabIndex = 33
        Me.txtMojody2.Value = ""
        '
        'txtMojody1
        '
        Me.txtMojody1.Enabled = False
        Me.txtMojody1.IS_NextFocus = True
        Me.txtMojody1.IS_No_Clear = False
        Me.txtMojody1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.txtMojody1.IS_Validate = False
        Me.txtMojody1.Location = New System.Drawing.Point(208, 205)
        Me.txtMojody1.MaxLength = 7
        Me.txtMojody1.Name = "txtMojody1"
        Me.txtMojody1.Size = New System.Drawing.Size(163, 36)
        Me.txtMojody1.TabIndex = 32
        Me.txtMojody1.Value = ""
        '
        'CHB_Mojody
        '
        Me.CHB_Mojody.AutoSize = True
        Me.CHB_Mojody.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Mojody.IS_NextFocus = True
        Me.CHB_Mojody.Location = New System.Drawing.Point(438, 207)
        Me.CHB_Mojody.Name = "CHB_Mojody"
        Me.CHB_Mojody.Size = New System.Drawing.Size(87, 33)
        Me.CHB_Mojody.TabIndex = 31
        Me.CHB_Mojody.Text = "موجودي:"
        Me.CHB_Mojody.UseVisualStyleBackColor = False
        '
        'lblAz3
        '
        Me.lblAz3.AutoSize = True
        Me.lblAz3.BackColor = System.Drawing.Color.Transparent
        Me.lblAz3.Enabled = False
        Me.lblAz3.Location = New System.Drawing.Point(377, 209)
        Me.lblAz3.Name = "lblAz3"
        Me.lblAz3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz3.Size = New System.Drawing.Size(23, 29)
        Me.lblAz3.TabIndex = 45
        Me.lblAz3.Text = "از"
        '
        'Z_S_Groh1
        '
        Me.Z_S_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Groh1.Caption = ""
        Me.Z_S_Groh1.Caption_Visible = True
        Me.Z_S_Groh1.Enabled = False
        Me.Z_S_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Groh1.Get_Funtcion = Nothing
        Me.Z_S_Groh1.ID = ""
        Me.Z_S_Groh1.IS_NextFocus = True
        Me.Z_S_Groh1.Location = New System.Drawing.Point(729, 148)
        Me.Z_S_Groh1.Name = "Z_S_Groh1"
        Me.Z_S_Groh1.Noe_List = RALVELIN.Tools.Z_Groh.NoeList.enmNormal
        Me.Z_S_Groh1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Groh1.TabIndex = 8
        Me.Z_S_Groh1.Value = ""
        Me.Z_S_Groh1.zCode_C_GH = "Code_A_GH"
        Me.Z_S_Groh1.zName_Table = "A_Groh"
        '
        'Z_S_Groh2
        '
        Me.Z_S_Groh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Groh2.Caption = ""
        Me.Z_S_Groh2.Caption_Visible = True
        Me.Z_S_Groh2.Enabled = False
        Me.Z_S_Groh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Groh2.Get_Funtcion = Nothing
        Me.Z_S_Groh2.ID = ""
        Me.Z_S_Groh2.IS_NextFocus = True
        Me.Z_S_Groh2.Location = New System.Drawing.Point(538, 148)
        Me.Z_S_Groh2.Name = "Z_S_Groh2"
        Me.Z_S_Groh2.Noe_List = RALVELIN.Tools.Z_Groh.NoeList.enmNormal
        Me.Z_S_Groh2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Groh2.TabIndex = 9
        Me.Z_S_Groh2.Value = ""
        Me.Z_S_Groh2.zCode_C_GH = "Code_A_GH"
        Me.Z_S_Groh2.zName_Table = "A_Groh"
        '
        'lblPersonTA
        '
        Me.lblPersonTA.AutoSize = True
        Me.lblPersonTA.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonTA.Enabled = False
        Me.lblPersonTA.Location = New System.Drawing.Point(701, 380)
        Me.lblPersonTA.Name = "lblPersonTA"
        Me.lblPersonTA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPersonTA.Size = New System.Drawing.Size(22, 29)
        Me.lblPersonTA.TabIndex = 37
        Me.lblPersonTA.Text = "تا"
        '
        'CHB_Person
        '
        Me.CHB_Person.AutoSize = True
        Me.CHB_Person.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Person.IS_NextFocus = True
        Me.CHB_Person.Location = New System.Drawing.Point(930, 378)
        Me.CHB_Person.Name = "CHB_Person"
        Me.CHB_Person.Size = New System.Drawing.Size(104, 33)
        Me.CHB_Person.TabIndex = 19
        Me.CHB_Person.Text = "کد مشتری:"
        Me.CHB_Person.UseVisualStyleBackColor = False
        '
        'lblPersonAz
        '
        Me.lblPersonAz.AutoSize = True
        Me.lblPersonAz.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonAz.Enabled = False
        Me.lblPersonAz.Location = New System.Drawing.Point(898, 380)
        Me.lblPersonAz.Name = "lblPersonAz"
        Me.lblPersonAz.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblPersonAz.Size = New System.Drawing.Size(23, 29)
        Me.lblPersonAz.TabIndex = 35
        Me.lblPersonAz.Text = "از"
        '
        'lblSanad_Ta
        '
        Me.lblSanad_Ta.AutoSize = True
        Me.lblSanad_Ta.BackColor = System.Drawing.Color.Transparent
        Me.lblSanad_Ta.Enabled = False
        Me.lblSanad_Ta.Location = New System.Drawing.Point(180, 266)
        Me.lblSanad_Ta.Name = "lblSanad_Ta"
        Me.lblSanad_Ta.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSanad_Ta.Size = New System.Drawing.Size(22, 29)
        Me.lblSanad_Ta.TabIndex = 52
        Me.lblSanad_Ta.Text = "تا"
        '
        'txtSanad2
        '
        Me.txtSanad2.Enabled = False
        Me.txtSanad2.IS_NextFocus = True
        Me.txtSanad2.IS_No_Clear = False
        Me.txtSanad2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.txtSanad2.IS_Validate = False
        Me.txtSanad2.Location = New System.Drawing.Point(12, 262)
        Me.txtSanad2.MaxLength = 7
        Me.txtSanad2.Name = "txtSanad2"
        Me.txtSanad2.Size = New System.Drawing.Size(163, 36)
        Me.txtSanad2.TabIndex = 36
        Me.txtSanad2.Value = ""
        '
        'txtSanad1
        '
        Me.txtSanad1.Enabled = False
        Me.txtSanad1.IS_NextFocus = True
        Me.txtSanad1.IS_No_Clear = False
        Me.txtSanad1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.No_Text
        Me.txtSanad1.IS_Validate = False
        Me.txtSanad1.Location = New System.Drawing.Point(208, 262)
        Me.txtSanad1.MaxLength = 7
        Me.txtSanad1.Name = "txtSanad1"
        Me.txtSanad1.Size = New System.Drawing.Size(163, 36)
        Me.txtSanad1.TabIndex = 35
        Me.txtSanad1.Value = ""
        '
        'CHB_Sanad
        '
        Me.CHB_Sanad.AutoSize = True
        Me.CHB_Sanad.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Sanad.IS_NextFocus = True
        Me.CHB_Sanad.Location = New System.Drawing.Point(442, 264)
        Me.CHB_Sanad.Name = "CHB_Sanad"
        Me.CHB_Sanad.Size = New System.Drawing.Size(83, 33)
        Me.CHB_Sanad.TabIndex = 34
        Me.CHB_Sanad.Text = "مبلغ کل:"
        Me.CHB_Sanad.UseVisualStyleBackColor = False
        '
        'lblSanad_Az
        '
        Me.lblSanad_Az.AutoSize = True
        Me.lblSanad_Az.BackColor = System.Drawing.Color.Transparent
        Me.lblSanad_Az.Enabled = False
        Me.lblSanad_Az.Location = New System.Drawing.Point(377, 266)
        Me.lblSanad_Az.Name = "lblSanad_Az"
        Me.lblSanad_Az.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblSanad_Az.Size = New System.Drawing.Size(23, 29)
        Me.lblSanad_Az.TabIndex = 50
        Me.lblSanad_Az.Text = "از"
        '
        'CMB_Maliat
        '
        Me.CMB_Maliat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Maliat.Enabled = False
        Me.CMB_Maliat.FormattingEnabled = True
        Me.CMB_Maliat.IS_NextFocus = True
        Me.CMB_Maliat.Items.AddRange(New Object() {"فقط فاکتورهای بدون مالیات", "فقط فاکتورهای با مالیات"})
        Me.CMB_Maliat.Location = New System.Drawing.Point(348, 433)
        Me.CMB_Maliat.Name = "CMB_Maliat"
        Me.CMB_Maliat.Size = New System.Drawing.Size(164, 37)
        Me.CMB_Maliat.TabIndex = 47
        Me.CMB_Maliat.Value = -1
        '
        'CHB_Maliat
        '
        Me.CHB_Maliat.AutoSize = True
        Me.CHB_Maliat.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Maliat.IS_NextFocus = True
        Me.CHB_Maliat.Location = New System.Drawing.Point(510, 435)
        Me.CHB_Maliat.Name = "CHB_Maliat"
        Me.CHB_Maliat.Size = New System.Drawing.Size(133, 33)
        Me.CHB_Maliat.TabIndex = 46
        Me.CHB_Maliat.Text = "مالیات و عوارض:"
        Me.CHB_Maliat.UseVisualStyleBackColor = False
        '
        'Z_Person2
        '
        Me.Z_Person2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Person2.Enabled = False
        Me.Z_Person2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Person2.Location = New System.Drawing.Point(538, 376)
        Me.Z_Person2.Name = "Z_Person2"
        Me.Z_Person2.Size = New System.Drawing.Size(163, 36)
        Me.Z_Person2.TabIndex = 21
        Me.Z_Person2.z_Caption = ""
        Me.Z_Person2.z_Filde_Name = "A_T_Person"
        Me.Z_Person2.z_ID = "0"
        Me.Z_Person2.z_ID_Name = "Code_AP"
        Me.Z_Person2.z_Name_Name = "Name_AP"
        Me.Z_Person2.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_Person
        Me.Z_Person2.Z_NoeCode = 0
        Me.Z_Person2.Z_SQL = Nothing
        Me.Z_Person2.Z_SQL_Anbar = Nothing
        '
        'Z_Person1
        '
        Me.Z_Person1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Person1.Enabled = False
        Me.Z_Person1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Person1.Location = New System.Drawing.Point(729, 376)
        Me.Z_Person1.Name = "Z_Person1"
        Me.Z_Person1.Size = New System.Drawing.Size(163, 36)
        Me.Z_Person1.TabIndex = 20
        Me.Z_Person1.z_Caption = ""
        Me.Z_Person1.z_Filde_Name = "A_T_Person"
        Me.Z_Person1.z_ID = "0"
        Me.Z_Person1.z_ID_Name = "Code_AP"
        Me.Z_Person1.z_Name_Name = "Name_AP"
        Me.Z_Person1.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_Person
        Me.Z_Person1.Z_NoeCode = 0
        Me.Z_Person1.Z_SQL = Nothing
        Me.Z_Person1.Z_SQL_Anbar = Nothing
        '
        'Z_S_Tabaghe2
        '
        Me.Z_S_Tabaghe2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Tabaghe2.Enabled = False
        Me.Z_S_Tabaghe2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Tabaghe2.Location = New System.Drawing.Point(538, 205)
        Me.Z_S_Tabaghe2.Name = "Z_S_Tabaghe2"
        Me.Z_S_Tabaghe2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Tabaghe2.TabIndex = 12
        Me.Z_S_Tabaghe2.z_Caption = ""
        Me.Z_S_Tabaghe2.z_Filde_Name = "A_T_Hesab"
        Me.Z_S_Tabaghe2.z_ID = "0"
        Me.Z_S_Tabaghe2.z_ID_Name = "Code_AT"
        Me.Z_S_Tabaghe2.z_Name_Name = "Name_AT"
        Me.Z_S_Tabaghe2.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Hesab
        Me.Z_S_Tabaghe2.Z_NoeCode = 0
        Me.Z_S_Tabaghe2.Z_SQL = Nothing
        Me.Z_S_Tabaghe2.Z_SQL_Anbar = Nothing
        '
        'Z_S_Noe2
        '
        Me.Z_S_Noe2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Noe2.Enabled = False
        Me.Z_S_Noe2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Noe2.Location = New System.Drawing.Point(538, 262)
        Me.Z_S_Noe2.Name = "Z_S_Noe2"
        Me.Z_S_Noe2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Noe2.TabIndex = 15
        Me.Z_S_Noe2.z_Caption = ""
        Me.Z_S_Noe2.z_Filde_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe2.z_Form_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe2.z_ID = ""
        Me.Z_S_Noe2.z_ID_Name = "Code_A_KNoe"
        Me.Z_S_Noe2.z_Name_Name = "Name_A_KNoe"
        Me.Z_S_Noe2.z_SQL_Filter = Nothing
        Me.Z_S_Noe2.z_SQL_Select = "Code_A_KNoe as 'كد' , Name_A_KNoe as 'عنوان'"
        '
        'Z_S_Vahed2
        '
        Me.Z_S_Vahed2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Vahed2.Enabled = False
        Me.Z_S_Vahed2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Vahed2.Location = New System.Drawing.Point(538, 91)
        Me.Z_S_Vahed2.Name = "Z_S_Vahed2"
        Me.Z_S_Vahed2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Vahed2.TabIndex = 6
        Me.Z_S_Vahed2.z_Caption = ""
        Me.Z_S_Vahed2.z_Filde_Name = "A_Vahed"
        Me.Z_S_Vahed2.z_Form_Name = "A_Vahed"
        Me.Z_S_Vahed2.z_ID = ""
        Me.Z_S_Vahed2.z_ID_Name = "Code_VH"
        Me.Z_S_Vahed2.z_Name_Name = "Name_VH"
        Me.Z_S_Vahed2.z_SQL_Filter = Nothing
        Me.Z_S_Vahed2.z_SQL_Select = "Code_VH as 'كد' , Name_VH as 'عنوان'"
        '
        'Z_S_Anbar2
        '
        Me.Z_S_Anbar2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar2.Enabled = False
        Me.Z_S_Anbar2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar2.Location = New System.Drawing.Point(538, 319)
        Me.Z_S_Anbar2.Name = "Z_S_Anbar2"
        Me.Z_S_Anbar2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Anbar2.TabIndex = 18
        Me.Z_S_Anbar2.z_Caption = ""
        Me.Z_S_Anbar2.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar2.z_ID = "0"
        Me.Z_S_Anbar2.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar2.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar2.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar2.Z_NoeCode = 0
        Me.Z_S_Anbar2.Z_SQL = Nothing
        Me.Z_S_Anbar2.Z_SQL_Anbar = Nothing
        '
        'Z_S_Tabaghe1
        '
        Me.Z_S_Tabaghe1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Tabaghe1.Enabled = False
        Me.Z_S_Tabaghe1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Tabaghe1.Location = New System.Drawing.Point(729, 205)
        Me.Z_S_Tabaghe1.Name = "Z_S_Tabaghe1"
        Me.Z_S_Tabaghe1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Tabaghe1.TabIndex = 11
        Me.Z_S_Tabaghe1.z_Caption = ""
        Me.Z_S_Tabaghe1.z_Filde_Name = "A_T_Hesab"
        Me.Z_S_Tabaghe1.z_ID = "0"
        Me.Z_S_Tabaghe1.z_ID_Name = "Code_AT"
        Me.Z_S_Tabaghe1.z_Name_Name = "Name_AT"
        Me.Z_S_Tabaghe1.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Hesab
        Me.Z_S_Tabaghe1.Z_NoeCode = 0
        Me.Z_S_Tabaghe1.Z_SQL = Nothing
        Me.Z_S_Tabaghe1.Z_SQL_Anbar = Nothing
        '
        'Z_S_Noe1
        '
        Me.Z_S_Noe1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Noe1.Enabled = False
        Me.Z_S_Noe1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Noe1.Location = New System.Drawing.Point(729, 262)
        Me.Z_S_Noe1.Name = "Z_S_Noe1"
        Me.Z_S_Noe1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Noe1.TabIndex = 14
        Me.Z_S_Noe1.z_Caption = ""
        Me.Z_S_Noe1.z_Filde_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe1.z_Form_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe1.z_ID = ""
        Me.Z_S_Noe1.z_ID_Name = "Code_A_KNoe"
        Me.Z_S_Noe1.z_Name_Name = "Name_A_KNoe"
        Me.Z_S_Noe1.z_SQL_Filter = Nothing
        Me.Z_S_Noe1.z_SQL_Select = "Code_A_KNoe as 'كد' , Name_A_KNoe as 'عنوان'"
        '
        'Z_S_Vahed1
        '
        Me.Z_S_Vahed1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Vahed1.Enabled = False
        Me.Z_S_Vahed1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Vahed1.Location = New System.Drawing.Point(729, 91)
        Me.Z_S_Vahed1.Name = "Z_S_Vahed1"
        Me.Z_S_Vahed1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Vahed1.TabIndex = 5
        Me.Z_S_Vahed1.z_Caption = ""
        Me.Z_S_Vahed1.z_Filde_Name = "A_Vahed"
        Me.Z_S_Vahed1.z_Form_Name = "A_Vahed"
        Me.Z_S_Vahed1.z_ID = ""
        Me.Z_S_Vahed1.z_ID_Name = "Code_VH"
        Me.Z_S_Vahed1.z_Name_Name = "Name_VH"
        Me.Z_S_Vahed1.z_SQL_Filter = Nothing
        Me.Z_S_Vahed1.z_SQL_Select = "Code_VH as 'كد' , Name_VH as 'عنوان'"
        '
        'Z_S_Anbar1
        '
        Me.Z_S_Anbar1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar1.Enabled = False
        Me.Z_S_Anbar1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar1.Location = New System.Drawing.Point(729, 319)
        Me.Z_S_Anbar1.Name = "Z_S_Anbar1"
        Me.Z_S_Anbar1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Anbar1.TabIndex = 17
        Me.Z_S_Anbar1.z_Caption = ""
        Me.Z_S_Anbar1.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar1.z_ID = "0"
        Me.Z_S_Anbar1.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar1.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar1.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar1.Z_NoeCode = 0
        Me.Z_S_Anbar1.Z_SQL = Nothing
        Me.Z_S_Anbar1.Z_SQL_Anbar = Nothing
        '
        'Z_S_Kala2
        '
        Me.Z_S_Kala2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala2.Enabled = False
        Me.Z_S_Kala2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala2.Location = New System.Drawing.Point(538, 34)
        Me.Z_S_Kala2.Name = "Z_S_Kala2"
        Me.Z_S_Kala2.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Kala2.TabIndex = 3
        Me.Z_S_Kala2.z_Caption = ""
        Me.Z_S_Kala2.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala2.z_ID = "0"
        Me.Z_S_Kala2.z_ID_Name = "Code_K"
        Me.Z_S_Kala2.z_Name_Name = "Name_K"
        Me.Z_S_Kala2.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala2.Z_NoeCode = 0
        Me.Z_S_Kala2.Z_SQL = Nothing
        Me.Z_S_Kala2.Z_SQL_Anbar = Nothing
        '
        'Z_S_Kala1
        '
        Me.Z_S_Kala1.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala1.Enabled = False
        Me.Z_S_Kala1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala1.Location = New System.Drawing.Point(729, 34)
        Me.Z_S_Kala1.Name = "Z_S_Kala1"
        Me.Z_S_Kala1.Size = New System.Drawing.Size(163, 36)
        Me.Z_S_Kala1.TabIndex = 1
        Me.Z_S_Kala1.z_Caption = ""
        Me.Z_S_Kala1.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala1.z_ID = "0"
        Me.Z_S_Kala1.z_ID_Name = "Code_K"
        Me.Z_S_Kala1.z_Name_Name = "Name_K"
        Me.Z_S_Kala1.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala1.Z_NoeCode = 0
        Me.Z_S_Kala1.Z_SQL = Nothing
        Me.Z_S_Kala1.Z_SQL_Anbar = Nothing
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Enabled = False
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(12, 319)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(163, 36)
        Me.Z_Date2.TabIndex = 39
        Me.Z_Date2.Value = "1387/01/01"
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(208, 319)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(163, 36)
        Me.Z_Date1.TabIndex = 38
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'lblta_SG
        '
        Me.lblta_SG.AutoSize = True
        Me.lblta_SG.BackColor = System.Drawing.Color.Transparent
        Me.lblta_SG.Enabled = False
        Me.lblta_SG.Location = New System.Drawing.Point(180, 38)
        Me.lblta_SG.Name = "lblta_SG"
        Me.lblta_SG.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblta_SG.Size = New System.Drawing.Size(22, 29)
        Me.lblta_SG.TabIndex = 69
        Me.lblta_SG.Text = "تا"
        '
        'CHB_S_Groh
        '
        Me.CHB_S_Groh.AutoSize = True
        Me.CHB_S_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_S_Groh.IS_NextFocus = True
        Me.CHB_S_Groh.Location = New System.Drawing.Point(393, 36)
        Me.CHB_S_Groh.Name = "CHB_S_Groh"
        Me.CHB_S_Groh.Size = New System.Drawing.Size(132, 33)
        Me.CHB_S_Groh.TabIndex = 22
        Me.CHB_S_Groh.Text = "گروه (سرفصل):"
        Me.CHB_S_Groh.UseVisualStyleBackColor = False
        '
        'lblaz_SG
        '
        Me.lblaz_SG.AutoSize = True
        Me.lblaz_SG.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_SG.Enabled = False
        Me.lblaz_SG.Location = New System.Drawing.Point(377, 38)
        Me.lblaz_SG.Name = "lblaz_SG"
        Me.lblaz_SG.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_SG.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_SG.TabIndex = 67
        Me.lblaz_SG.Text = "از"
        '
        'lblTa_SR
        '
        Me.lblTa_SR.AutoSize = True
        Me.lblTa_SR.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_SR.Enabled = False
        Me.lblTa_SR.Location = New System.Drawing.Point(180, 95)
        Me.lblTa_SR.Name = "lblTa_SR"
        Me.lblTa_SR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_SR.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_SR.TabIndex = 74
        Me.lblTa_SR.Text = "تا"
        '
        'CHB_S_Raste
        '
        Me.CHB_S_Raste.AutoSize = True
        Me.CHB_S_Raste.BackColor = System.Drawing.Color.Transparent
        Me.CHB_S_Raste.IS_NextFocus = True
        Me.CHB_S_Raste.Location = New System.Drawing.Point(395, 93)
        Me.CHB_S_Raste.Name = "CHB_S_Raste"
        Me.CHB_S_Raste.Size = New System.Drawing.Size(130, 33)
        Me.CHB_S_Raste.TabIndex = 25
        Me.CHB_S_Raste.Text = "رسته(سرفصل):"
        Me.CHB_S_Raste.UseVisualStyleBackColor = False
        '
        'lblaz_SR
        '
        Me.lblaz_SR.AutoSize = True
        Me.lblaz_SR.BackColor = System.Drawing.Color.Transparent
        Me.lblaz_SR.Enabled = False
        Me.lblaz_SR.Location = New System.Drawing.Point(377, 95)
        Me.lblaz_SR.Name = "lblaz_SR"
        Me.lblaz_SR.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblaz_SR.Size = New System.Drawing.Size(23, 29)
        Me.lblaz_SR.TabIndex = 72
        Me.lblaz_SR.Text = "از"
        '
        'Z_SL_Groh1
        '
        Me.Z_SL_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SL_Groh1.Enabled = False
        Me.Z_SL_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SL_Groh1.Location = New System.Drawing.Point(208, 34)
        Me.Z_SL_Groh1.Name = "Z_SL_Groh1"
        Me.Z_SL_Groh1.Size = New System.Drawing.Size(163, 36)
        Me.Z_SL_Groh1.TabIndex = 23
        Me.Z_SL_Groh1.z_Caption = ""
        Me.Z_SL_Groh1.z_Filde_Name = "H_Sarfasl_Groh"
        Me.Z_SL_Groh1.z_Form_Name = "H_Sarfasl_Groh"
        Me.Z_SL_Groh1.z_ID = ""
        Me.Z_SL_Groh1.z_ID_Name = "ID_H_SFG"
        Me.Z_SL_Groh1.z_Name_Name = "Name_H_SFG"
        Me.Z_SL_Groh1.z_SQL_Filter = Nothing
        Me.Z_SL_Groh1.z_SQL_Select = "ID_H_SFG as 'كد گروه' , Name_H_SFG as 'نام گروه'"
        '
        'Z_SL_Raste1
        '
        Me.Z_SL_Raste1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SL_Raste1.Enabled = False
        Me.Z_SL_Raste1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SL_Raste1.Location = New System.Drawing.Point(208, 91)
        Me.Z_SL_Raste1.Name = "Z_SL_Raste1"
        Me.Z_SL_Raste1.Size = New System.Drawing.Size(163, 36)
        Me.Z_SL_Raste1.TabIndex = 26
        Me.Z_SL_Raste1.z_Caption = ""
        Me.Z_SL_Raste1.z_Filde_Name = "H_Sarfasl_Raste"
        Me.Z_SL_Raste1.z_Form_Name = "H_Sarfasl_Raste"
        Me.Z_SL_Raste1.z_ID = ""
        Me.Z_SL_Raste1.z_ID_Name = "ID_H_SFR"
        Me.Z_SL_Raste1.z_Name_Name = "Name_H_SFR"
        Me.Z_SL_Raste1.z_SQL_Filter = Nothing
        Me.Z_SL_Raste1.z_SQL_Select = "ID_H_SFR as 'كد رسته',Name_H_SFR as 'نام رسته'"
        '
        'Z_SL_Groh2
        '
        Me.Z_SL_Groh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_SL_Groh2.Enabled = False
        Me.Z_SL_Groh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SL_Groh2.Location = New System.Drawing.Point(11, 34)
        Me.Z_SL_Groh2.Name = "Z_SL_Groh2"
        Me.Z_SL_Groh2.Size = New System.Drawing.Size(163, 36)
        Me.Z_SL_Groh2.TabIndex = 24
        Me.Z_SL_Groh2.z_Caption = ""
        Me.Z_SL_Groh2.z_Filde_Name = "H_Sarfasl_Groh"
        Me.Z_SL_Groh2.z_Form_Name = "H_Sarfasl_Groh"
        Me.Z_SL_Groh2.z_ID = ""
        Me.Z_SL_Groh2.z_ID_Name = "ID_H_SFG"
        Me.Z_SL_Groh2.z_Name_Name = "Name_H_SFG"
        Me.Z_SL_Groh2.z_SQL_Filter = Nothing
        Me.Z_SL_Groh2.z_SQL_Select = "ID_H_SFG as 'كد گروه' , Name_H_SFG as 'نام گروه'"
        '
        'Z_SL_Raste2
        '
        Me.Z_SL_Raste2.BackColor = System.Drawing.Color.Transparent
        Me.Z_SL_Raste2.Enabled = False
        Me.Z_SL_Raste2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SL_Raste2.Location = New System.Drawing.Point(11, 91)
        Me.Z_SL_Raste2.Name = "Z_SL_Raste2"
        Me.Z_SL_Raste2.Size = New System.Drawing.Size(163, 36)
        Me.Z_SL_Raste2.TabIndex = 27
        Me.Z_SL_Raste2.z_Caption = ""
        Me.Z_SL_Raste2.z_Filde_Name = "H_Sarfasl_Raste"
        Me.Z_SL_Raste2.z_Form_Name = "H_Sarfasl_Raste"
        Me.Z_SL_Raste2.z_ID = ""
        Me.Z_SL_Raste2.z_ID_Name = "ID_H_SFR"
        Me.Z_SL_Raste2.z_Name_Name = "Name_H_SFR"
        Me.Z_SL_Raste2.z_SQL_Filter = Nothing
        Me.Z_SL_Raste2.z_SQL_Select = "ID_H_SFR as 'كد رسته',Name_H_SFR as 'نام رسته'"
        '
        'CHB_Shobe
        '
        Me.CHB_Shobe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Shobe.AutoSize = True
        Me.CHB_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Shobe.IS_NextFocus = True
        Me.CHB_Shobe.Location = New System.Drawing.Point(965, 481)
        Me.CHB_Shobe.Name = "CHB_Shobe"
        Me.CHB_Shobe.Size = New System.Drawing.Size(68, 33)
        Me.CHB_Shobe.TabIndex = 75
        Me.CHB_Shobe.Text = "شعبه:"
        Me.CHB_Shobe.UseVisualStyleBackColor = False
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Enabled = False
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(538, 478)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(426, 36)
        Me.Z_SH_Shobe.TabIndex = 76
        Me.Z_SH_Shobe.z_Caption = ""
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        Me.Z_SH_Shobe.Z_SQL_Anbar = Nothing
        '
        'lblTa6
        '
        Me.lblTa6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa6.AutoSize = True
        Me.lblTa6.BackColor = System.Drawing.Color.Transparent
        Me.lblTa6.Enabled = False
        Me.lblTa6.Location = New System.Drawing.Point(180, 520)
        Me.lblTa6.Name = "lblTa6"
        Me.lblTa6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa6.Size = New System.Drawing.Size(22, 29)
        Me.lblTa6.TabIndex = 86
        Me.lblTa6.Text = "تا"
        '
        'lblTa5
        '
        Me.lblTa5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa5.AutoSize = True
        Me.lblTa5.BackColor = System.Drawing.Color.Transparent
        Me.lblTa5.Enabled = False
        Me.lblTa5.Location = New System.Drawing.Point(701, 522)
        Me.lblTa5.Name = "lblTa5"
        Me.lblTa5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa5.Size = New System.Drawing.Size(22, 29)
        Me.lblTa5.TabIndex = 84
        Me.lblTa5.Text = "تا"
        '
        'lblAz6
        '
        Me.lblAz6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz6.AutoSize = True
        Me.lblAz6.BackColor = System.Drawing.Color.Transparent
        Me.lblAz6.Enabled = False
        Me.lblAz6.Location = New System.Drawing.Point(377, 520)
        Me.lblAz6.Name = "lblAz6"
        Me.lblAz6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz6.Size = New System.Drawing.Size(23, 29)
        Me.lblAz6.TabIndex = 85
        Me.lblAz6.Text = "از"
        '
        'lblAz5
        '
        Me.lblAz5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz5.AutoSize = True
        Me.lblAz5.BackColor = System.Drawing.Color.Transparent
        Me.lblAz5.Enabled = False
        Me.lblAz5.Location = New System.Drawing.Point(896, 522)
        Me.lblAz5.Name = "lblAz5"
        Me.lblAz5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz5.Size = New System.Drawing.Size(23, 29)
        Me.lblAz5.TabIndex = 83
        Me.lblAz5.Text = "از"
        '
        'CHB_Hazine
        '
        Me.CHB_Hazine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Hazine.AutoSize = True
        Me.CHB_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Hazine.IS_NextFocus = True
        Me.CHB_Hazine.Location = New System.Drawing.Point(417, 518)
        Me.CHB_Hazine.Name = "CHB_Hazine"
        Me.CHB_Hazine.Size = New System.Drawing.Size(108, 33)
        Me.CHB_Hazine.TabIndex = 80
        Me.CHB_Hazine.Text = "مركز هزينه:"
        Me.CHB_Hazine.UseVisualStyleBackColor = False
        '
        'CHB_Project
        '
        Me.CHB_Project.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Project.AutoSize = True
        Me.CHB_Project.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Project.IS_NextFocus = True
        Me.CHB_Project.Location = New System.Drawing.Point(941, 520)
        Me.CHB_Project.Name = "CHB_Project"
        Me.CHB_Project.Size = New System.Drawing.Size(93, 33)
        Me.CHB_Project.TabIndex = 77
        Me.CHB_Project.Text = "كد پروژه:"
        Me.CHB_Project.UseVisualStyleBackColor = False
        '
        'Z_Hazineh2
        '
        Me.Z_Hazineh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazineh2.Enabled = False
        Me.Z_Hazineh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazineh2.Location = New System.Drawing.Point(11, 514)
        Me.Z_Hazineh2.Name = "Z_Hazineh2"
        Me.Z_Hazineh2.Size = New System.Drawing.Size(163, 41)
        Me.Z_Hazineh2.TabIndex = 82
        Me.Z_Hazineh2.z_Caption = ""
        Me.Z_Hazineh2.z_Filde_Name = "H_Hazineh"
        Me.Z_Hazineh2.z_Form_Name = "H_Hazineh"
        Me.Z_Hazineh2.z_ID = ""
        Me.Z_Hazineh2.z_ID_Name = "Code_Hz"
        Me.Z_Hazineh2.z_Name_Name = "Name_Hz"
        Me.Z_Hazineh2.z_SQL_Filter = Nothing
        Me.Z_Hazineh2.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'Z_Project2
        '
        Me.Z_Project2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Project2.Enabled = False
        Me.Z_Project2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Project2.Location = New System.Drawing.Point(538, 516)
        Me.Z_Project2.Name = "Z_Project2"
        Me.Z_Project2.Size = New System.Drawing.Size(163, 41)
        Me.Z_Project2.TabIndex = 79
        Me.Z_Project2.z_Caption = ""
        Me.Z_Project2.z_Filde_Name = "H_Project"
        Me.Z_Project2.z_Form_Name = "H_Project"
        Me.Z_Project2.z_ID = ""
        Me.Z_Project2.z_ID_Name = "Code_Pr"
        Me.Z_Project2.z_Name_Name = "Name_Pr"
        Me.Z_Project2.z_SQL_Filter = Nothing
        Me.Z_Project2.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Z_Hazineh1
        '
        Me.Z_Hazineh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazineh1.Enabled = False
        Me.Z_Hazineh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazineh1.Location = New System.Drawing.Point(208, 514)
        Me.Z_Hazineh1.Name = "Z_Hazineh1"
        Me.Z_Hazineh1.Size = New System.Drawing.Size(163, 41)
        Me.Z_Hazineh1.TabIndex = 81
        Me.Z_Hazineh1.z_Caption = ""
        Me.Z_Hazineh1.z_Filde_Name = "H_Hazineh"
        Me.Z_Hazineh1.z_Form_Name = "H_Hazineh"
        Me.Z_Hazineh1.z_ID = ""
        Me.Z_Hazineh1.z_ID_Name = "Code_Hz"
        Me.Z_Hazineh1.z_Name_Name = "Name_Hz"
        Me.Z_Hazineh1.z_SQL_Filter = Nothing
        Me.Z_Hazineh1.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'Z_Project1
        '
        Me.Z_Project1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Project1.Enabled = False
        Me.Z_Project1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Project1.Location = New System.Drawing.Point(729, 516)
        Me.Z_Project1.Name = "Z_Project1"
        Me.Z_Project1.Size = New System.Drawing.Size(163, 41)
        Me.Z_Project1.TabIndex = 78
        Me.Z_Project1.z_Caption = ""
        Me.Z_Project1.z_Filde_Name = "H_Project"
        Me.Z_Project1.z_Form_Name = "H_Project"
        Me.Z_Project1.z_ID = ""
        Me.Z_Project1.z_ID_Name = "Code_Pr"
        Me.Z_Project1.z_Name_Name = "Name_Pr"
        Me.Z_Project1.z_SQL_Filter = Nothing
        Me.Z_Project1.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Frm_A_G_Report
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1041, 628)
        Me.Controls.Add(Me.lblTa6)
        Me.Controls.Add(Me.lblTa5)
        Me.Controls.Add(Me.lblAz6)
        Me.Controls.Add(Me.lblAz5)
        Me.Controls.Add(Me.CHB_Hazine)
        Me.Controls.Add(Me.CHB_Project)
        Me.Controls.Add(Me.Z_Hazineh2)
        Me.Controls.Add(Me.Z_Project2)
        Me.Controls.Add(Me.Z_Hazineh1)
        Me.Controls.Add(Me.Z_Project1)
        Me.Controls.Add(Me.CHB_Shobe)
        Me.Controls.Add(Me.Z_SH_Shobe)
        Me.Controls.Add(Me.Z_SL_Raste2)
        Me.Controls.Add(Me.Z_SL_Groh2)
        Me.Controls.Add(Me.Z_SL_Groh1)
        Me.Controls.Add(Me.Z_SL_Raste1)
        Me.Controls.Add(Me.lblTa_SR)
        Me.Controls.Add(Me.CHB_S_Raste)
        Me.Controls.Add(Me.lblaz_SR)
        Me.Controls.Add(Me.lblta_SG)
        Me.Controls.Add(Me.CHB_S_Groh)
        Me.Controls.Add(Me.lblaz_SG)
        Me.Controls.Add(Me.CMB_Maliat)
        Me.Controls.Add(Me.CHB_Maliat)
        Me.Controls.Add(Me.lblSanad_Ta)
        Me.Controls.Add(Me.txtSanad2)
        Me.Controls.Add(Me.txtSanad1)
        Me.Controls.Add(Me.CHB_Sanad)
        Me.Controls.Add(Me.lblSanad_Az)
        Me.Controls.Add(Me.Z_Person2)
        Me.Controls.Add(Me.Z_Person1)
        Me.Controls.Add(Me.lblPersonTA)
        Me.Controls.Add(Me.CHB_Person)
        Me.Controls.Add(Me.lblPersonAz)
        Me.Controls.Add(Me.Z_S_Groh2)
        Me.Controls.Add(Me.Z_S_Groh1)
        Me.Controls.Add(Me.lblTa3)
        Me.Controls.Add(Me.txtMojody2)
        Me.Controls.Add(Me.txtMojody1)
        Me.Controls.Add(Me.CHB_Mojody)
        Me.Controls.Add(Me.lblAz3)
        Me.Controls.Add(Me.CMB_Faktor)
        Me.Controls.Add(Me.CHB_Faktor)
        Me.Controls.Add(Me.Z_S_Tabaghe2)
        Me.Controls.Add(Me.Z_S_Noe2)
        Me.Controls.Add(Me.Z_S_Vahed2)
        Me.Controls.Add(Me.Z_S_Anbar2)
        Me.Controls.Add(Me.Z_S_Tabaghe1)
        Me.Controls.Add(Me.Z_S_Noe1)
        Me.Controls.Add(Me.Z_S_Vahed1)
        Me.Controls.Add(Me.Z_S_Anbar1)
        Me.Controls.Add(Me.lblTa16)
        Me.Controls.Add(Me.CHB_NoeKala)
        Me.Controls.Add(Me.lblAz16)
        Me.Controls.Add(Me.lblTa14)
        Me.Controls.Add(Me.CHB_Tabaghe)
        Me.Controls.Add(Me.lblAz14)
        Me.Controls.Add(Me.lblTa13)
        Me.Controls.Add(Me.CHB_Groh)
        Me.Controls.Add(Me.lblAz13)
        Me.Controls.Add(Me.lblTa12)
        Me.Controls.Add(Me.CHB_Vahed)
        Me.Controls.Add(Me.lblAz12)
        Me.Controls.Add(Me.lblTa17)
        Me.Controls.Add(Me.CHB_Anbar)
        Me.Controls.Add(Me.lblAz17)
        Me.Controls.Add(Me.Z_S_Kala2)
        Me.Controls.Add(Me.Z_S_Kala1)
        Me.Controls.Add(Me.lblTa11)
        Me.Controls.Add(Me.CHB_Kala)
        Me.Controls.Add(Me.lblAz11)
        Me.Controls.Add(Me.CMB_User)
        Me.Controls.Add(Me.CMB_Noe)
        Me.Controls.Add(Me.CHB_Perid)
        Me.Controls.Add(Me.CHB_Zero)
        Me.Controls.Add(Me.CHB_User)
        Me.Controls.Add(Me.CHB_NoeSanad)
        Me.Controls.Add(Me.lblTa2)
        Me.Controls.Add(Me.lblTa1)
        Me.Controls.Add(Me.lblAz2)
        Me.Controls.Add(Me.CHB_Date)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.TxTCode2)
        Me.Controls.Add(Me.TxTCode1)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CHB_Code)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblAz1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_A_G_Report"
        Me.Text = "گزارش انبارداري"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
