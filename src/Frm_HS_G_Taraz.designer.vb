Imports RALVELIN.Tools

Partial Class Frm_HS_G_Taraz
    Inherits ESH.Tools.Form


    'Do not delete or move it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.CmdSaveRepor = New System.Windows.Forms.Button()
        Me.cmdChart = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CMB_Report_Col = New RALVELIN.Tools.ComboBox()
        Me.CMB_Report_Type = New RALVELIN.Tools.ComboBox()
        Me.CheckBox1 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox2 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox3 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox4 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox5 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox6 = New RALVELIN.Tools.Checkbox()
        Me.lblAz1 = New System.Windows.Forms.Label()
        Me.lblAz2 = New System.Windows.Forms.Label()
        Me.lblAz3 = New System.Windows.Forms.Label()
        Me.lblAz4 = New System.Windows.Forms.Label()
        Me.lblTa4 = New System.Windows.Forms.Label()
        Me.lblTa3 = New System.Windows.Forms.Label()
        Me.lblTa2 = New System.Windows.Forms.Label()
        Me.lblTa1 = New System.Windows.Forms.Label()
        Me.CHB_Sath = New RALVELIN.Tools.Checkbox()
        Me.CheckBox8 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox9 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox10 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox11 = New RALVELIN.Tools.Checkbox()
        Me.CheckBox12 = New RALVELIN.Tools.Checkbox()
        Me.CMB_Noe = New RALVELIN.Tools.ComboBox()
        Me.CMB_Sath = New RALVELIN.Tools.ComboBox()
        Me.CMB_User = New RALVELIN.Tools.ComboBox()
        Me.lblAz5 = New System.Windows.Forms.Label()
        Me.lblAz6 = New System.Windows.Forms.Label()
        Me.lblTa5 = New System.Windows.Forms.Label()
        Me.lblTa6 = New System.Windows.Forms.Label()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.CMB_Surce = New RALVELIN.Tools.ComboBox()
        Me.CheckBox13 = New RALVELIN.Tools.Checkbox()
        Me.lbl_Error = New System.Windows.Forms.Label()
        Me.CHB_Proje = New RALVELIN.Tools.Checkbox()
        Me.CHB_Hazine = New RALVELIN.Tools.Checkbox()
        Me.CHB_BGN = New RALVELIN.Tools.Checkbox()
        Me.lblTa_Gr = New System.Windows.Forms.Label()
        Me.lblAxGr = New System.Windows.Forms.Label()
        Me.CHB_Groh = New RALVELIN.Tools.Checkbox()
        Me.CMB_BedBes = New RALVELIN.Tools.ComboBox()
        Me.CHB_BedBes = New RALVELIN.Tools.Checkbox()
        Me.CHB_Shobe = New RALVELIN.Tools.Checkbox()
        Me.Z_Groh2 = New Sarresid.Z_SH()
        Me.Z_Groh1 = New Sarresid.Z_SH()
        Me.Z_Sanad_2 = New Sarresid.Z_SH()
        Me.Z_Sanad_1 = New Sarresid.Z_SH()
        Me.Z_Hazineh2 = New Sarresid.Z_Select()
        Me.Z_Project2 = New Sarresid.Z_Select()
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl()
        Me.Z_Hesab2 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
        Me.Z_Hazineh1 = New Sarresid.Z_Select()
        Me.Z_Project1 = New Sarresid.Z_Select()
        Me.Z_Hesab1 = New Sarresid.Z_Hesab()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.Z_List_Shobe = New RALVELIN.Tools.Z_List()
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
        Me.CmdReport.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdReport.Location = New System.Drawing.Point(574, 24)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 1
        Me.CmdReport.Text = "گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گز" & _
                "ارشات آماده خواهند شد")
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
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'CmdSaveRepor
        '
        Me.CmdSaveRepor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSaveRepor.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSaveRepor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSaveRepor.Location = New System.Drawing.Point(113, 24)
        Me.CmdSaveRepor.Name = "CmdSaveRepor"
        Me.CmdSaveRepor.Size = New System.Drawing.Size(116, 35)
        Me.CmdSaveRepor.TabIndex = 3
        Me.CmdSaveRepor.Text = "ذخيره گزارش"
        Me.ToltHelp.SetToolTip(Me.CmdSaveRepor, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي ب" & _
                "انك اطلاعاتي ذخيره مي شوند")
        Me.CmdSaveRepor.UseVisualStyleBackColor = False
        '
        'cmdChart
        '
        Me.cmdChart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdChart.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdChart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChart.Location = New System.Drawing.Point(235, 24)
        Me.cmdChart.Name = "cmdChart"
        Me.cmdChart.Size = New System.Drawing.Size(80, 35)
        Me.cmdChart.TabIndex = 2
        Me.cmdChart.Text = "آماري"
        Me.ToltHelp.SetToolTip(Me.cmdChart, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي ب" & _
                "انك اطلاعاتي ذخيره مي شوند")
        Me.cmdChart.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.CMB_Report_Col)
        Me.GroupBox1.Controls.Add(Me.cmdChart)
        Me.GroupBox1.Controls.Add(Me.CmdSaveRepor)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CMB_Report_Type)
        Me.GroupBox1.Controls.Add(Me.CmdReport)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 610)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(681, 68)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        '
        'CMB_Report_Col
        '
        Me.CMB_Report_Col.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Report_Col.FormattingEnabled = True
        Me.CMB_Report_Col.IS_NextFocus = True
        Me.CMB_Report_Col.Items.AddRange(New Object() {"دو ستوني", "چهار ستوني", "شش ستوني", "هشت ستوني", "چهارده ستوني", "سی ستونی"})
        Me.CMB_Report_Col.Location = New System.Drawing.Point(320, 23)
        Me.CMB_Report_Col.Name = "CMB_Report_Col"
        Me.CMB_Report_Col.Size = New System.Drawing.Size(100, 37)
        Me.CMB_Report_Col.TabIndex = 5
        Me.CMB_Report_Col.Value = -1
        '
        'CMB_Report_Type
        '
        Me.CMB_Report_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Report_Type.FormattingEnabled = True
        Me.CMB_Report_Type.IS_NextFocus = True
        Me.CMB_Report_Type.Items.AddRange(New Object() {"گزارش تراز حساب", "گزارش تراز سرفصل ", "گزارش تراز حساب و سرفصل "})
        Me.CMB_Report_Type.Location = New System.Drawing.Point(421, 23)
        Me.CMB_Report_Type.Name = "CMB_Report_Type"
        Me.CMB_Report_Type.Size = New System.Drawing.Size(149, 37)
        Me.CMB_Report_Type.TabIndex = 0
        Me.CMB_Report_Type.Value = -1
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(590, 73)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(105, 33)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "شماره سند:"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.IS_NextFocus = True
        Me.CheckBox2.Location = New System.Drawing.Point(598, 120)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(97, 33)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "تاريخ سند:"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.IS_NextFocus = True
        Me.CheckBox3.Location = New System.Drawing.Point(596, 210)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(99, 33)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Text = "كد حساب:"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.IS_NextFocus = True
        Me.CheckBox4.Location = New System.Drawing.Point(586, 257)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(109, 33)
        Me.CheckBox4.TabIndex = 12
        Me.CheckBox4.Text = "كد سرفصل:"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox5.IS_NextFocus = True
        Me.CheckBox5.Location = New System.Drawing.Point(602, 304)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(93, 33)
        Me.CheckBox5.TabIndex = 15
        Me.CheckBox5.Text = "كد پروژه:"
        Me.CheckBox5.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox6.IS_NextFocus = True
        Me.CheckBox6.Location = New System.Drawing.Point(587, 351)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(108, 33)
        Me.CheckBox6.TabIndex = 18
        Me.CheckBox6.Text = "مركز هزينه:"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'lblAz1
        '
        Me.lblAz1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz1.AutoSize = True
        Me.lblAz1.BackColor = System.Drawing.Color.Transparent
        Me.lblAz1.Enabled = False
        Me.lblAz1.Location = New System.Drawing.Point(557, 75)
        Me.lblAz1.Name = "lblAz1"
        Me.lblAz1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz1.Size = New System.Drawing.Size(23, 29)
        Me.lblAz1.TabIndex = 1
        Me.lblAz1.Text = "از"
        '
        'lblAz2
        '
        Me.lblAz2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz2.AutoSize = True
        Me.lblAz2.BackColor = System.Drawing.Color.Transparent
        Me.lblAz2.Enabled = False
        Me.lblAz2.Location = New System.Drawing.Point(557, 122)
        Me.lblAz2.Name = "lblAz2"
        Me.lblAz2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz2.Size = New System.Drawing.Size(23, 29)
        Me.lblAz2.TabIndex = 6
        Me.lblAz2.Text = "از"
        '
        'lblAz3
        '
        Me.lblAz3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz3.AutoSize = True
        Me.lblAz3.BackColor = System.Drawing.Color.Transparent
        Me.lblAz3.Enabled = False
        Me.lblAz3.Location = New System.Drawing.Point(557, 212)
        Me.lblAz3.Name = "lblAz3"
        Me.lblAz3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz3.Size = New System.Drawing.Size(23, 29)
        Me.lblAz3.TabIndex = 16
        Me.lblAz3.Text = "از"
        '
        'lblAz4
        '
        Me.lblAz4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz4.AutoSize = True
        Me.lblAz4.BackColor = System.Drawing.Color.Transparent
        Me.lblAz4.Enabled = False
        Me.lblAz4.Location = New System.Drawing.Point(557, 259)
        Me.lblAz4.Name = "lblAz4"
        Me.lblAz4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz4.Size = New System.Drawing.Size(23, 29)
        Me.lblAz4.TabIndex = 21
        Me.lblAz4.Text = "از"
        '
        'lblTa4
        '
        Me.lblTa4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa4.AutoSize = True
        Me.lblTa4.BackColor = System.Drawing.Color.Transparent
        Me.lblTa4.Enabled = False
        Me.lblTa4.Location = New System.Drawing.Point(273, 259)
        Me.lblTa4.Name = "lblTa4"
        Me.lblTa4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa4.Size = New System.Drawing.Size(22, 29)
        Me.lblTa4.TabIndex = 23
        Me.lblTa4.Text = "تا"
        '
        'lblTa3
        '
        Me.lblTa3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa3.AutoSize = True
        Me.lblTa3.BackColor = System.Drawing.Color.Transparent
        Me.lblTa3.Enabled = False
        Me.lblTa3.Location = New System.Drawing.Point(273, 212)
        Me.lblTa3.Name = "lblTa3"
        Me.lblTa3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa3.Size = New System.Drawing.Size(22, 29)
        Me.lblTa3.TabIndex = 18
        Me.lblTa3.Text = "تا"
        '
        'lblTa2
        '
        Me.lblTa2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa2.AutoSize = True
        Me.lblTa2.BackColor = System.Drawing.Color.Transparent
        Me.lblTa2.Enabled = False
        Me.lblTa2.Location = New System.Drawing.Point(273, 122)
        Me.lblTa2.Name = "lblTa2"
        Me.lblTa2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa2.Size = New System.Drawing.Size(22, 29)
        Me.lblTa2.TabIndex = 8
        Me.lblTa2.Text = "تا"
        '
        'lblTa1
        '
        Me.lblTa1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa1.AutoSize = True
        Me.lblTa1.BackColor = System.Drawing.Color.Transparent
        Me.lblTa1.Enabled = False
        Me.lblTa1.Location = New System.Drawing.Point(273, 75)
        Me.lblTa1.Name = "lblTa1"
        Me.lblTa1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa1.Size = New System.Drawing.Size(22, 29)
        Me.lblTa1.TabIndex = 3
        Me.lblTa1.Text = "تا"
        '
        'CHB_Sath
        '
        Me.CHB_Sath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Sath.AutoSize = True
        Me.CHB_Sath.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Sath.IS_NextFocus = True
        Me.CHB_Sath.Location = New System.Drawing.Point(539, 398)
        Me.CHB_Sath.Name = "CHB_Sath"
        Me.CHB_Sath.Size = New System.Drawing.Size(156, 33)
        Me.CHB_Sath.TabIndex = 21
        Me.CHB_Sath.Text = "محدود كردن سطح:"
        Me.CHB_Sath.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox8.IS_NextFocus = True
        Me.CheckBox8.Location = New System.Drawing.Point(205, 398)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(87, 33)
        Me.CheckBox8.TabIndex = 23
        Me.CheckBox8.Text = "نوع سند:"
        Me.CheckBox8.UseVisualStyleBackColor = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox9.IS_NextFocus = True
        Me.CheckBox9.Location = New System.Drawing.Point(579, 445)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(116, 33)
        Me.CheckBox9.TabIndex = 25
        Me.CheckBox9.Text = "سطح كاربري:"
        Me.CheckBox9.UseVisualStyleBackColor = False
        '
        'CheckBox10
        '
        Me.CheckBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox10.IS_NextFocus = True
        Me.CheckBox10.Location = New System.Drawing.Point(518, 497)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(177, 33)
        Me.CheckBox10.TabIndex = 29
        Me.CheckBox10.Text = "انتخاب حسابهاي مركب"
        Me.CheckBox10.UseVisualStyleBackColor = False
        '
        'CheckBox11
        '
        Me.CheckBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox11.IS_NextFocus = True
        Me.CheckBox11.Location = New System.Drawing.Point(443, 539)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(252, 33)
        Me.CheckBox11.TabIndex = 33
        Me.CheckBox11.Text = "فقط حسابهاي با مانده بيشتر از صفر"
        Me.CheckBox11.UseVisualStyleBackColor = False
        '
        'CheckBox12
        '
        Me.CheckBox12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox12.IS_NextFocus = True
        Me.CheckBox12.Location = New System.Drawing.Point(240, 539)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(206, 33)
        Me.CheckBox12.TabIndex = 34
        Me.CheckBox12.Text = "فقط حسابهاي با گردش مالي"
        Me.CheckBox12.UseVisualStyleBackColor = False
        '
        'CMB_Noe
        '
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.Enabled = False
        Me.CMB_Noe.FormattingEnabled = True
        Me.CMB_Noe.IS_NextFocus = True
        Me.CMB_Noe.Items.AddRange(New Object() {"اسناد قطعي", "اسناد دائمي"})
        Me.CMB_Noe.Location = New System.Drawing.Point(12, 396)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(170, 37)
        Me.CMB_Noe.TabIndex = 24
        Me.CMB_Noe.Value = -1
        '
        'CMB_Sath
        '
        Me.CMB_Sath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Sath.Enabled = False
        Me.CMB_Sath.FormattingEnabled = True
        Me.CMB_Sath.IS_NextFocus = True
        Me.CMB_Sath.Location = New System.Drawing.Point(301, 396)
        Me.CMB_Sath.Name = "CMB_Sath"
        Me.CMB_Sath.Size = New System.Drawing.Size(232, 37)
        Me.CMB_Sath.TabIndex = 22
        Me.CMB_Sath.Value = -1
        '
        'CMB_User
        '
        Me.CMB_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_User.Enabled = False
        Me.CMB_User.FormattingEnabled = True
        Me.CMB_User.IS_NextFocus = True
        Me.CMB_User.Location = New System.Drawing.Point(301, 443)
        Me.CMB_User.Name = "CMB_User"
        Me.CMB_User.Size = New System.Drawing.Size(232, 37)
        Me.CMB_User.TabIndex = 26
        Me.CMB_User.Value = -1
        '
        'lblAz5
        '
        Me.lblAz5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz5.AutoSize = True
        Me.lblAz5.BackColor = System.Drawing.Color.Transparent
        Me.lblAz5.Enabled = False
        Me.lblAz5.Location = New System.Drawing.Point(557, 306)
        Me.lblAz5.Name = "lblAz5"
        Me.lblAz5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz5.Size = New System.Drawing.Size(23, 29)
        Me.lblAz5.TabIndex = 26
        Me.lblAz5.Text = "از"
        '
        'lblAz6
        '
        Me.lblAz6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAz6.AutoSize = True
        Me.lblAz6.BackColor = System.Drawing.Color.Transparent
        Me.lblAz6.Enabled = False
        Me.lblAz6.Location = New System.Drawing.Point(557, 353)
        Me.lblAz6.Name = "lblAz6"
        Me.lblAz6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAz6.Size = New System.Drawing.Size(23, 29)
        Me.lblAz6.TabIndex = 31
        Me.lblAz6.Text = "از"
        '
        'lblTa5
        '
        Me.lblTa5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa5.AutoSize = True
        Me.lblTa5.BackColor = System.Drawing.Color.Transparent
        Me.lblTa5.Enabled = False
        Me.lblTa5.Location = New System.Drawing.Point(273, 306)
        Me.lblTa5.Name = "lblTa5"
        Me.lblTa5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa5.Size = New System.Drawing.Size(22, 29)
        Me.lblTa5.TabIndex = 28
        Me.lblTa5.Text = "تا"
        '
        'lblTa6
        '
        Me.lblTa6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa6.AutoSize = True
        Me.lblTa6.BackColor = System.Drawing.Color.Transparent
        Me.lblTa6.Enabled = False
        Me.lblTa6.Location = New System.Drawing.Point(273, 353)
        Me.lblTa6.Name = "lblTa6"
        Me.lblTa6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa6.Size = New System.Drawing.Size(22, 29)
        Me.lblTa6.TabIndex = 33
        Me.lblTa6.Text = "تا"
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSelect.Enabled = False
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Location = New System.Drawing.Point(481, 498)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(35, 31)
        Me.CmdSelect.TabIndex = 30
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'CMB_Surce
        '
        Me.CMB_Surce.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Surce.Enabled = False
        Me.CMB_Surce.FormattingEnabled = True
        Me.CMB_Surce.IS_NextFocus = True
        Me.CMB_Surce.Items.AddRange(New Object() {"مالي", "خزانه", "انبار", "خدمات", "حقوق و دستمزد"})
        Me.CMB_Surce.Location = New System.Drawing.Point(12, 443)
        Me.CMB_Surce.Name = "CMB_Surce"
        Me.CMB_Surce.Size = New System.Drawing.Size(170, 37)
        Me.CMB_Surce.TabIndex = 28
        Me.CMB_Surce.Value = -1
        '
        'CheckBox13
        '
        Me.CheckBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox13.IS_NextFocus = True
        Me.CheckBox13.Location = New System.Drawing.Point(200, 445)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(92, 33)
        Me.CheckBox13.TabIndex = 27
        Me.CheckBox13.Text = "منبع سند:"
        Me.CheckBox13.UseVisualStyleBackColor = False
        '
        'lbl_Error
        '
        Me.lbl_Error.AutoSize = True
        Me.lbl_Error.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_Error.Location = New System.Drawing.Point(12, 39)
        Me.lbl_Error.Name = "lbl_Error"
        Me.lbl_Error.Size = New System.Drawing.Size(207, 29)
        Me.lbl_Error.TabIndex = 51
        Me.lbl_Error.Text = "شما 5 فاكتور قطعي نشده داريد"
        '
        'CHB_Proje
        '
        Me.CHB_Proje.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Proje.AutoSize = True
        Me.CHB_Proje.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Proje.IS_NextFocus = True
        Me.CHB_Proje.Location = New System.Drawing.Point(498, 578)
        Me.CHB_Proje.Name = "CHB_Proje"
        Me.CHB_Proje.Size = New System.Drawing.Size(197, 33)
        Me.CHB_Proje.TabIndex = 35
        Me.CHB_Proje.Text = "گروه بندی بر اساس پروژه"
        Me.CHB_Proje.UseVisualStyleBackColor = False
        '
        'CHB_Hazine
        '
        Me.CHB_Hazine.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Hazine.AutoSize = True
        Me.CHB_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Hazine.IS_NextFocus = True
        Me.CHB_Hazine.Location = New System.Drawing.Point(9, 539)
        Me.CHB_Hazine.Name = "CHB_Hazine"
        Me.CHB_Hazine.Size = New System.Drawing.Size(234, 33)
        Me.CHB_Hazine.TabIndex = 36
        Me.CHB_Hazine.Text = "گروه بندی بر اساس مرکز هزینه"
        Me.CHB_Hazine.UseVisualStyleBackColor = False
        '
        'CHB_BGN
        '
        Me.CHB_BGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_BGN.AutoSize = True
        Me.CHB_BGN.BackColor = System.Drawing.Color.Transparent
        Me.CHB_BGN.ForeColor = System.Drawing.Color.Maroon
        Me.CHB_BGN.IS_NextFocus = True
        Me.CHB_BGN.Location = New System.Drawing.Point(317, 497)
        Me.CHB_BGN.Name = "CHB_BGN"
        Me.CHB_BGN.Size = New System.Drawing.Size(158, 33)
        Me.CHB_BGN.TabIndex = 37
        Me.CHB_BGN.Text = "محاسبه اسناد موقت"
        Me.CHB_BGN.UseVisualStyleBackColor = False
        '
        'lblTa_Gr
        '
        Me.lblTa_Gr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTa_Gr.AutoSize = True
        Me.lblTa_Gr.BackColor = System.Drawing.Color.Transparent
        Me.lblTa_Gr.Enabled = False
        Me.lblTa_Gr.Location = New System.Drawing.Point(273, 166)
        Me.lblTa_Gr.Name = "lblTa_Gr"
        Me.lblTa_Gr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblTa_Gr.Size = New System.Drawing.Size(22, 29)
        Me.lblTa_Gr.TabIndex = 13
        Me.lblTa_Gr.Text = "تا"
        '
        'lblAxGr
        '
        Me.lblAxGr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAxGr.AutoSize = True
        Me.lblAxGr.BackColor = System.Drawing.Color.Transparent
        Me.lblAxGr.Enabled = False
        Me.lblAxGr.Location = New System.Drawing.Point(557, 166)
        Me.lblAxGr.Name = "lblAxGr"
        Me.lblAxGr.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAxGr.Size = New System.Drawing.Size(23, 29)
        Me.lblAxGr.TabIndex = 11
        Me.lblAxGr.Text = "از"
        '
        'CHB_Groh
        '
        Me.CHB_Groh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Groh.AutoSize = True
        Me.CHB_Groh.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Groh.IS_NextFocus = True
        Me.CHB_Groh.Location = New System.Drawing.Point(628, 164)
        Me.CHB_Groh.Name = "CHB_Groh"
        Me.CHB_Groh.Size = New System.Drawing.Size(67, 33)
        Me.CHB_Groh.TabIndex = 6
        Me.CHB_Groh.Text = "گروه:"
        Me.CHB_Groh.UseVisualStyleBackColor = False
        '
        'CMB_BedBes
        '
        Me.CMB_BedBes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_BedBes.Enabled = False
        Me.CMB_BedBes.FormattingEnabled = True
        Me.CMB_BedBes.IS_NextFocus = True
        Me.CMB_BedBes.Items.AddRange(New Object() {"فقط گردش بدهکار", "فقط گردش بستانکار"})
        Me.CMB_BedBes.Location = New System.Drawing.Point(12, 492)
        Me.CMB_BedBes.Name = "CMB_BedBes"
        Me.CMB_BedBes.Size = New System.Drawing.Size(170, 37)
        Me.CMB_BedBes.TabIndex = 32
        Me.CMB_BedBes.Value = -1
        '
        'CHB_BedBes
        '
        Me.CHB_BedBes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_BedBes.AutoSize = True
        Me.CHB_BedBes.BackColor = System.Drawing.Color.Transparent
        Me.CHB_BedBes.IS_NextFocus = True
        Me.CHB_BedBes.Location = New System.Drawing.Point(188, 494)
        Me.CHB_BedBes.Name = "CHB_BedBes"
        Me.CHB_BedBes.Size = New System.Drawing.Size(104, 33)
        Me.CHB_BedBes.TabIndex = 31
        Me.CHB_BedBes.Text = "نوع گردش:"
        Me.CHB_BedBes.UseVisualStyleBackColor = False
        '
        'CHB_Shobe
        '
        Me.CHB_Shobe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_Shobe.AutoSize = True
        Me.CHB_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.CHB_Shobe.IS_NextFocus = True
        Me.CHB_Shobe.Location = New System.Drawing.Point(291, 578)
        Me.CHB_Shobe.Name = "CHB_Shobe"
        Me.CHB_Shobe.Size = New System.Drawing.Size(68, 33)
        Me.CHB_Shobe.TabIndex = 52
        Me.CHB_Shobe.Text = "شعبه:"
        Me.CHB_Shobe.UseVisualStyleBackColor = False
        '
        'Z_Groh2
        '
        Me.Z_Groh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh2.Enabled = False
        Me.Z_Groh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh2.Location = New System.Drawing.Point(12, 162)
        Me.Z_Groh2.Name = "Z_Groh2"
        Me.Z_Groh2.Size = New System.Drawing.Size(257, 36)
        Me.Z_Groh2.TabIndex = 8
        Me.Z_Groh2.z_Caption = ""
        Me.Z_Groh2.z_Filde_Name = "H_Groh"
        Me.Z_Groh2.z_ID = "0"
        Me.Z_Groh2.z_ID_Name = "Code_Groh"
        Me.Z_Groh2.z_Name_Name = "Name_Groh"
        Me.Z_Groh2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_H_Groh
        Me.Z_Groh2.Z_NoeCode = 0
        Me.Z_Groh2.Z_SQL = Nothing
        Me.Z_Groh2.Z_SQL_Anbar = Nothing
        '
        'Z_Groh1
        '
        Me.Z_Groh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Groh1.Enabled = False
        Me.Z_Groh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Groh1.Location = New System.Drawing.Point(301, 162)
        Me.Z_Groh1.Name = "Z_Groh1"
        Me.Z_Groh1.Size = New System.Drawing.Size(257, 36)
        Me.Z_Groh1.TabIndex = 7
        Me.Z_Groh1.z_Caption = ""
        Me.Z_Groh1.z_Filde_Name = "H_Groh"
        Me.Z_Groh1.z_ID = "0"
        Me.Z_Groh1.z_ID_Name = "Code_Groh"
        Me.Z_Groh1.z_Name_Name = "Name_Groh"
        Me.Z_Groh1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_H_Groh
        Me.Z_Groh1.Z_NoeCode = 0
        Me.Z_Groh1.Z_SQL = Nothing
        Me.Z_Groh1.Z_SQL_Anbar = Nothing
        '
        'Z_Sanad_2
        '
        Me.Z_Sanad_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sanad_2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sanad_2.Enabled = False
        Me.Z_Sanad_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sanad_2.Location = New System.Drawing.Point(12, 71)
        Me.Z_Sanad_2.Name = "Z_Sanad_2"
        Me.Z_Sanad_2.Size = New System.Drawing.Size(257, 36)
        Me.Z_Sanad_2.TabIndex = 2
        Me.Z_Sanad_2.z_Caption = ""
        Me.Z_Sanad_2.z_Filde_Name = "HS_Sanad"
        Me.Z_Sanad_2.z_ID = "0"
        Me.Z_Sanad_2.z_ID_Name = "Code_S"
        Me.Z_Sanad_2.z_Name_Name = "Sharh_S"
        Me.Z_Sanad_2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Asnad
        Me.Z_Sanad_2.Z_NoeCode = 0
        Me.Z_Sanad_2.Z_SQL = Nothing
        Me.Z_Sanad_2.Z_SQL_Anbar = Nothing
        '
        'Z_Sanad_1
        '
        Me.Z_Sanad_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sanad_1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sanad_1.Enabled = False
        Me.Z_Sanad_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sanad_1.Location = New System.Drawing.Point(301, 71)
        Me.Z_Sanad_1.Name = "Z_Sanad_1"
        Me.Z_Sanad_1.Size = New System.Drawing.Size(257, 36)
        Me.Z_Sanad_1.TabIndex = 1
        Me.Z_Sanad_1.z_Caption = ""
        Me.Z_Sanad_1.z_Filde_Name = "HS_Sanad"
        Me.Z_Sanad_1.z_ID = "0"
        Me.Z_Sanad_1.z_ID_Name = "Code_S"
        Me.Z_Sanad_1.z_Name_Name = "Sharh_S"
        Me.Z_Sanad_1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Asnad
        Me.Z_Sanad_1.Z_NoeCode = 0
        Me.Z_Sanad_1.Z_SQL = Nothing
        Me.Z_Sanad_1.Z_SQL_Anbar = Nothing
        '
        'Z_Hazineh2
        '
        Me.Z_Hazineh2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazineh2.Enabled = False
        Me.Z_Hazineh2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazineh2.Location = New System.Drawing.Point(12, 347)
        Me.Z_Hazineh2.Name = "Z_Hazineh2"
        Me.Z_Hazineh2.Size = New System.Drawing.Size(257, 41)
        Me.Z_Hazineh2.TabIndex = 20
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
        Me.Z_Project2.Location = New System.Drawing.Point(12, 300)
        Me.Z_Project2.Name = "Z_Project2"
        Me.Z_Project2.Size = New System.Drawing.Size(257, 41)
        Me.Z_Project2.TabIndex = 17
        Me.Z_Project2.z_Caption = ""
        Me.Z_Project2.z_Filde_Name = "H_Project"
        Me.Z_Project2.z_Form_Name = "H_Project"
        Me.Z_Project2.z_ID = ""
        Me.Z_Project2.z_ID_Name = "Code_Pr"
        Me.Z_Project2.z_Name_Name = "Name_Pr"
        Me.Z_Project2.z_SQL_Filter = Nothing
        Me.Z_Project2.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Enabled = False
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(12, 253)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(257, 41)
        Me.Z_Sarfasl2.TabIndex = 14
        Me.Z_Sarfasl2.z_Caption = ""
        Me.Z_Sarfasl2.z_ID = CType(0, Long)
        Me.Z_Sarfasl2.z_IsCode_H = False
        Me.Z_Sarfasl2.z_obj_Hesab = Nothing
        '
        'Z_Hesab2
        '
        Me.Z_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab2.Enabled = False
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(12, 206)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(257, 41)
        Me.Z_Hesab2.TabIndex = 11
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = ""
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = False
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Enabled = False
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(301, 253)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(257, 41)
        Me.Z_Sarfasl1.TabIndex = 13
        Me.Z_Sarfasl1.z_Caption = ""
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = False
        Me.Z_Sarfasl1.z_obj_Hesab = Nothing
        '
        'Z_Hazineh1
        '
        Me.Z_Hazineh1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hazineh1.Enabled = False
        Me.Z_Hazineh1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hazineh1.Location = New System.Drawing.Point(301, 347)
        Me.Z_Hazineh1.Name = "Z_Hazineh1"
        Me.Z_Hazineh1.Size = New System.Drawing.Size(257, 41)
        Me.Z_Hazineh1.TabIndex = 19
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
        Me.Z_Project1.Location = New System.Drawing.Point(301, 300)
        Me.Z_Project1.Name = "Z_Project1"
        Me.Z_Project1.Size = New System.Drawing.Size(257, 41)
        Me.Z_Project1.TabIndex = 16
        Me.Z_Project1.z_Caption = ""
        Me.Z_Project1.z_Filde_Name = "H_Project"
        Me.Z_Project1.z_Form_Name = "H_Project"
        Me.Z_Project1.z_ID = ""
        Me.Z_Project1.z_ID_Name = "Code_Pr"
        Me.Z_Project1.z_Name_Name = "Name_Pr"
        Me.Z_Project1.z_SQL_Filter = Nothing
        Me.Z_Project1.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Enabled = False
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(301, 206)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(257, 41)
        Me.Z_Hesab1.TabIndex = 10
        Me.Z_Hesab1.z_Auto_Complete = False
        Me.Z_Hesab1.z_Caption = ""
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = False
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Enabled = False
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(12, 118)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(252, 36)
        Me.Z_Date2.TabIndex = 5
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
        Me.Z_Date1.Location = New System.Drawing.Point(301, 118)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(252, 36)
        Me.Z_Date1.TabIndex = 4
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Z_List_Shobe
        '
        Me.Z_List_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_List_Shobe.Caption = "شعبه"
        Me.Z_List_Shobe.Caption_Visible = False
        Me.Z_List_Shobe.Enabled = False
        Me.Z_List_Shobe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_List_Shobe.ID = Nothing
        Me.Z_List_Shobe.ID_Full = ""
        Me.Z_List_Shobe.IS_User_List = True
        Me.Z_List_Shobe.Location = New System.Drawing.Point(14, 575)
        Me.Z_List_Shobe.Name = "Z_List_Shobe"
        Me.Z_List_Shobe.Noe_SC = 0
        Me.Z_List_Shobe.SH_Caption = Nothing
        Me.Z_List_Shobe.SH_SQL = "Select Code_Shobe,Name_Shobe From S_Shobe Where BGN = 1"
        Me.Z_List_Shobe.Size = New System.Drawing.Size(278, 37)
        Me.Z_List_Shobe.TabIndex = 57
        Me.Z_List_Shobe.Value = Nothing
        '
        'Frm_HS_G_Taraz
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(707, 690)
        Me.Controls.Add(Me.Z_List_Shobe)
        Me.Controls.Add(Me.CHB_Shobe)
        Me.Controls.Add(Me.CMB_BedBes)
        Me.Controls.Add(Me.CHB_BedBes)
        Me.Controls.Add(Me.Z_Groh2)
        Me.Controls.Add(Me.lblTa_Gr)
        Me.Controls.Add(Me.lblAxGr)
        Me.Controls.Add(Me.CHB_Groh)
        Me.Controls.Add(Me.Z_Groh1)
        Me.Controls.Add(Me.CHB_BGN)
        Me.Controls.Add(Me.CHB_Hazine)
        Me.Controls.Add(Me.CHB_Proje)
        Me.Controls.Add(Me.lbl_Error)
        Me.Controls.Add(Me.CMB_Surce)
        Me.Controls.Add(Me.CheckBox13)
        Me.Controls.Add(Me.Z_Sanad_2)
        Me.Controls.Add(Me.Z_Sanad_1)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.CMB_User)
        Me.Controls.Add(Me.CMB_Sath)
        Me.Controls.Add(Me.CMB_Noe)
        Me.Controls.Add(Me.CheckBox12)
        Me.Controls.Add(Me.CheckBox11)
        Me.Controls.Add(Me.CheckBox10)
        Me.Controls.Add(Me.CheckBox9)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.CHB_Sath)
        Me.Controls.Add(Me.lblTa6)
        Me.Controls.Add(Me.lblTa5)
        Me.Controls.Add(Me.lblTa4)
        Me.Controls.Add(Me.lblTa3)
        Me.Controls.Add(Me.lblTa2)
        Me.Controls.Add(Me.lblTa1)
        Me.Controls.Add(Me.lblAz6)
        Me.Controls.Add(Me.lblAz5)
        Me.Controls.Add(Me.lblAz4)
        Me.Controls.Add(Me.lblAz3)
        Me.Controls.Add(Me.lblAz2)
        Me.Controls.Add(Me.lblAz1)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Z_Hazineh2)
        Me.Controls.Add(Me.Z_Project2)
        Me.Controls.Add(Me.Z_Sarfasl2)
        Me.Controls.Add(Me.Z_Hesab2)
        Me.Controls.Add(Me.Z_Sarfasl1)
        Me.Controls.Add(Me.Z_Hazineh1)
        Me.Controls.Add(Me.Z_Project1)
        Me.Controls.Add(Me.Z_Hesab1)
        Me.Controls.Add(Me.Z_Date2)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "Frm_HS_G_Taraz"
        Me.Text = "گزارش تراز مالي"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
