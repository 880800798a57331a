<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_G_Kardex
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
    Me.CmdReport = New System.Windows.Forms.Button
    Me.CmdExit = New System.Windows.Forms.Button
    Me.CmdSaveRepor = New System.Windows.Forms.Button
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.CHB_Code = New RALVELIN.Tools.Checkbox
    Me.TxTCode1 = New RALVELIN.Tools.Textbox
    Me.TxTCode2 = New RALVELIN.Tools.Textbox
    Me.CHB_Date = New RALVELIN.Tools.Checkbox
    Me.lblAz1 = New System.Windows.Forms.Label
    Me.lblAz2 = New System.Windows.Forms.Label
    Me.lblTa2 = New System.Windows.Forms.Label
    Me.lblTa1 = New System.Windows.Forms.Label
    Me.CHB_NoeSanad = New RALVELIN.Tools.Checkbox
    Me.CHB_User = New RALVELIN.Tools.Checkbox
    Me.CMB_Noe = New RALVELIN.Tools.ComboBox
    Me.CMB_User = New RALVELIN.Tools.ComboBox
    Me.CMB_Faktor = New RALVELIN.Tools.ComboBox
    Me.CHB_Faktor = New RALVELIN.Tools.Checkbox
    Me.lblTa3 = New System.Windows.Forms.Label
    Me.txtMojody2 = New RALVELIN.Tools.Textbox
    Me.txtMojody1 = New RALVELIN.Tools.Textbox
    Me.CHB_Mojody = New RALVELIN.Tools.Checkbox
    Me.lblAz3 = New System.Windows.Forms.Label
    Me.CMB_Report = New RALVELIN.Tools.ComboBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.Z_S_Anbar1 = New Z_SH
    Me.Z_S_Kala1 = New Z_SH
    Me.Z_Date2 = New Z_Date
    Me.Z_Date1 = New Z_Date
    Me.CHB_Shobe = New RALVELIN.Tools.Checkbox
    Me.Z_SH_Shobe = New Z_SH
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
    Me.CmdReport.Location = New System.Drawing.Point(384, 24)
    Me.CmdReport.Name = "CmdReport"
    Me.CmdReport.Size = New System.Drawing.Size(100, 35)
    Me.CmdReport.TabIndex = 0
    Me.CmdReport.Text = "گزارش"
    Me.ToltHelp.SetToolTip(Me.CmdReport, "(Ctrl + Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تعيين اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "گ" & _
            "زارشات آماده خواهند شد")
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
    Me.CmdExit.TabIndex = 2
    Me.CmdExit.Text = "خروج"
    Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
    Me.CmdExit.UseVisualStyleBackColor = False
    '
    'CmdSaveRepor
    '
    Me.CmdSaveRepor.BackColor = System.Drawing.Color.SteelBlue
    Me.CmdSaveRepor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdSaveRepor.Location = New System.Drawing.Point(166, 24)
    Me.CmdSaveRepor.Name = "CmdSaveRepor"
    Me.CmdSaveRepor.Size = New System.Drawing.Size(142, 35)
    Me.CmdSaveRepor.TabIndex = 1
    Me.CmdSaveRepor.Text = "ذخيره گزارش"
    Me.ToltHelp.SetToolTip(Me.CmdSaveRepor, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي ب" & _
            "انك اطلاعاتي ذخيره مي شوند")
    Me.CmdSaveRepor.UseVisualStyleBackColor = False
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox1.Controls.Add(Me.CmdSaveRepor)
    Me.GroupBox1.Controls.Add(Me.CmdExit)
    Me.GroupBox1.Controls.Add(Me.CmdReport)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 455)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(494, 68)
    Me.GroupBox1.TabIndex = 25
    Me.GroupBox1.TabStop = False
    '
    'CHB_Code
    '
    Me.CHB_Code.AutoSize = True
    Me.CHB_Code.BackColor = System.Drawing.Color.Transparent
    Me.CHB_Code.IS_NextFocus = True
    Me.CHB_Code.Location = New System.Drawing.Point(391, 138)
    Me.CHB_Code.Name = "CHB_Code"
    Me.CHB_Code.Size = New System.Drawing.Size(115, 33)
    Me.CHB_Code.TabIndex = 2
    Me.CHB_Code.Text = "شماره فاكتور:"
    Me.CHB_Code.UseVisualStyleBackColor = False
    '
    'TxTCode1
    '
    Me.TxTCode1.Enabled = False
    Me.TxTCode1.IS_NextFocus = True
    Me.TxTCode1.IS_No_Clear = False
    Me.TxTCode1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.zn_Txt
    Me.TxTCode1.IS_Validate = False
    Me.TxTCode1.Location = New System.Drawing.Point(206, 136)
    Me.TxTCode1.MaxLength = 7
    Me.TxTCode1.Name = "TxTCode1"
    Me.TxTCode1.Size = New System.Drawing.Size(163, 36)
    Me.TxTCode1.TabIndex = 4
    Me.TxTCode1.Value = ""
    '
    'TxTCode2
    '
    Me.TxTCode2.Enabled = False
    Me.TxTCode2.IS_NextFocus = True
    Me.TxTCode2.IS_No_Clear = False
    Me.TxTCode2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.zn_Txt
    Me.TxTCode2.IS_Validate = False
    Me.TxTCode2.Location = New System.Drawing.Point(12, 136)
    Me.TxTCode2.MaxLength = 7
    Me.TxTCode2.Name = "TxTCode2"
    Me.TxTCode2.Size = New System.Drawing.Size(163, 36)
    Me.TxTCode2.TabIndex = 6
    Me.TxTCode2.Value = ""
    '
    'CHB_Date
    '
    Me.CHB_Date.AutoSize = True
    Me.CHB_Date.BackColor = System.Drawing.Color.Transparent
    Me.CHB_Date.IS_NextFocus = True
    Me.CHB_Date.Location = New System.Drawing.Point(410, 254)
    Me.CHB_Date.Name = "CHB_Date"
    Me.CHB_Date.Size = New System.Drawing.Size(96, 33)
    Me.CHB_Date.TabIndex = 12
    Me.CHB_Date.Text = "تاريخ ثبت:"
    Me.CHB_Date.UseVisualStyleBackColor = False
    '
    'lblAz1
    '
    Me.lblAz1.AutoSize = True
    Me.lblAz1.BackColor = System.Drawing.Color.Transparent
    Me.lblAz1.Enabled = False
    Me.lblAz1.Location = New System.Drawing.Point(375, 140)
    Me.lblAz1.Name = "lblAz1"
    Me.lblAz1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblAz1.Size = New System.Drawing.Size(23, 29)
    Me.lblAz1.TabIndex = 3
    Me.lblAz1.Text = "از"
    '
    'lblAz2
    '
    Me.lblAz2.AutoSize = True
    Me.lblAz2.BackColor = System.Drawing.Color.Transparent
    Me.lblAz2.Enabled = False
    Me.lblAz2.Location = New System.Drawing.Point(375, 256)
    Me.lblAz2.Name = "lblAz2"
    Me.lblAz2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblAz2.Size = New System.Drawing.Size(23, 29)
    Me.lblAz2.TabIndex = 13
    Me.lblAz2.Text = "از"
    '
    'lblTa2
    '
    Me.lblTa2.AutoSize = True
    Me.lblTa2.BackColor = System.Drawing.Color.Transparent
    Me.lblTa2.Enabled = False
    Me.lblTa2.Location = New System.Drawing.Point(178, 256)
    Me.lblTa2.Name = "lblTa2"
    Me.lblTa2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblTa2.Size = New System.Drawing.Size(22, 29)
    Me.lblTa2.TabIndex = 15
    Me.lblTa2.Text = "تا"
    '
    'lblTa1
    '
    Me.lblTa1.AutoSize = True
    Me.lblTa1.BackColor = System.Drawing.Color.Transparent
    Me.lblTa1.Enabled = False
    Me.lblTa1.Location = New System.Drawing.Point(178, 140)
    Me.lblTa1.Name = "lblTa1"
    Me.lblTa1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblTa1.Size = New System.Drawing.Size(22, 29)
    Me.lblTa1.TabIndex = 5
    Me.lblTa1.Text = "تا"
    '
    'CHB_NoeSanad
    '
    Me.CHB_NoeSanad.AutoSize = True
    Me.CHB_NoeSanad.BackColor = System.Drawing.Color.Transparent
    Me.CHB_NoeSanad.IS_NextFocus = True
    Me.CHB_NoeSanad.Location = New System.Drawing.Point(159, 315)
    Me.CHB_NoeSanad.Name = "CHB_NoeSanad"
    Me.CHB_NoeSanad.Size = New System.Drawing.Size(87, 33)
    Me.CHB_NoeSanad.TabIndex = 19
    Me.CHB_NoeSanad.Text = "نوع سند:"
    Me.CHB_NoeSanad.UseVisualStyleBackColor = False
    '
    'CHB_User
    '
    Me.CHB_User.AutoSize = True
    Me.CHB_User.BackColor = System.Drawing.Color.Transparent
    Me.CHB_User.IS_NextFocus = True
    Me.CHB_User.Location = New System.Drawing.Point(390, 315)
    Me.CHB_User.Name = "CHB_User"
    Me.CHB_User.Size = New System.Drawing.Size(116, 33)
    Me.CHB_User.TabIndex = 17
    Me.CHB_User.Text = "سطح كاربري:"
    Me.CHB_User.UseVisualStyleBackColor = False
    '
    'CMB_Noe
    '
    Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CMB_Noe.Enabled = False
    Me.CMB_Noe.FormattingEnabled = True
    Me.CMB_Noe.IS_NextFocus = True
    Me.CMB_Noe.Items.AddRange(New Object() {"فاكتورهاي قطعي", "فاكتورهاي ريالي"})
    Me.CMB_Noe.Location = New System.Drawing.Point(12, 313)
    Me.CMB_Noe.Name = "CMB_Noe"
    Me.CMB_Noe.Size = New System.Drawing.Size(141, 37)
    Me.CMB_Noe.TabIndex = 20
    Me.CMB_Noe.Value = -1
    '
    'CMB_User
    '
    Me.CMB_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CMB_User.Enabled = False
    Me.CMB_User.FormattingEnabled = True
    Me.CMB_User.IS_NextFocus = True
    Me.CMB_User.Location = New System.Drawing.Point(258, 313)
    Me.CMB_User.Name = "CMB_User"
    Me.CMB_User.Size = New System.Drawing.Size(135, 37)
    Me.CMB_User.TabIndex = 18
    Me.CMB_User.Value = -1
    '
    'CMB_Faktor
    '
    Me.CMB_Faktor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CMB_Faktor.Enabled = False
    Me.CMB_Faktor.FormattingEnabled = True
    Me.CMB_Faktor.IS_NextFocus = True
    Me.CMB_Faktor.Items.AddRange(New Object() {"فاکتور خرید", "فاکتور فروش", "برگشت از خرید", "برگشت از فروش", "حواله تولید", "حواله تولید جزء", "انتقال بین انبار", "رسید انبار", "حواله انبار"})
    Me.CMB_Faktor.Location = New System.Drawing.Point(258, 363)
    Me.CMB_Faktor.Name = "CMB_Faktor"
    Me.CMB_Faktor.Size = New System.Drawing.Size(134, 37)
    Me.CMB_Faktor.TabIndex = 22
    Me.CMB_Faktor.Value = -1
    '
    'CHB_Faktor
    '
    Me.CHB_Faktor.AutoSize = True
    Me.CHB_Faktor.BackColor = System.Drawing.Color.Transparent
    Me.CHB_Faktor.IS_NextFocus = True
    Me.CHB_Faktor.Location = New System.Drawing.Point(409, 365)
    Me.CHB_Faktor.Name = "CHB_Faktor"
    Me.CHB_Faktor.Size = New System.Drawing.Size(97, 33)
    Me.CHB_Faktor.TabIndex = 21
    Me.CHB_Faktor.Text = "نوع فاکتور:"
    Me.CHB_Faktor.UseVisualStyleBackColor = False
    '
    'lblTa3
    '
    Me.lblTa3.AutoSize = True
    Me.lblTa3.BackColor = System.Drawing.Color.Transparent
    Me.lblTa3.Enabled = False
    Me.lblTa3.Location = New System.Drawing.Point(178, 195)
    Me.lblTa3.Name = "lblTa3"
    Me.lblTa3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblTa3.Size = New System.Drawing.Size(22, 29)
    Me.lblTa3.TabIndex = 10
    Me.lblTa3.Text = "تا"
    '
    'txtMojody2
    '
    Me.txtMojody2.Enabled = False
    Me.txtMojody2.IS_NextFocus = True
    Me.txtMojody2.IS_No_Clear = False
    Me.txtMojody2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.zn_Txt
    Me.txtMojody2.IS_Validate = False
    Me.txtMojody2.Location = New System.Drawing.Point(12, 191)
    Me.txtMojody2.MaxLength = 7
    Me.txtMojody2.Name = "txtMojody2"
    Me.txtMojody2.Size = New System.Drawing.Size(163, 36)
    Me.txtMojody2.TabIndex = 11
    Me.txtMojody2.Value = ""
    '
    'txtMojody1
    '
    Me.txtMojody1.Enabled = False
    Me.txtMojody1.IS_NextFocus = True
    Me.txtMojody1.IS_No_Clear = False
    Me.txtMojody1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.zn_Txt
    Me.txtMojody1.IS_Validate = False
    Me.txtMojody1.Location = New System.Drawing.Point(206, 191)
    Me.txtMojody1.MaxLength = 7
    Me.txtMojody1.Name = "txtMojody1"
    Me.txtMojody1.Size = New System.Drawing.Size(163, 36)
    Me.txtMojody1.TabIndex = 9
    Me.txtMojody1.Value = ""
    '
    'CHB_Mojody
    '
    Me.CHB_Mojody.AutoSize = True
    Me.CHB_Mojody.BackColor = System.Drawing.Color.Transparent
    Me.CHB_Mojody.IS_NextFocus = True
    Me.CHB_Mojody.Location = New System.Drawing.Point(419, 193)
    Me.CHB_Mojody.Name = "CHB_Mojody"
    Me.CHB_Mojody.Size = New System.Drawing.Size(87, 33)
    Me.CHB_Mojody.TabIndex = 7
    Me.CHB_Mojody.Text = "موجودي:"
    Me.CHB_Mojody.UseVisualStyleBackColor = False
    '
    'lblAz3
    '
    Me.lblAz3.AutoSize = True
    Me.lblAz3.BackColor = System.Drawing.Color.Transparent
    Me.lblAz3.Enabled = False
    Me.lblAz3.Location = New System.Drawing.Point(375, 195)
    Me.lblAz3.Name = "lblAz3"
    Me.lblAz3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.lblAz3.Size = New System.Drawing.Size(23, 29)
    Me.lblAz3.TabIndex = 8
    Me.lblAz3.Text = "از"
    '
    'CMB_Report
    '
    Me.CMB_Report.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.CMB_Report.FormattingEnabled = True
    Me.CMB_Report.IS_NextFocus = True
    Me.CMB_Report.Items.AddRange(New Object() {"کاردکس عددی", "کاردکس ریالی", "کاردکس مبلغ فروش", "کاردکس خرید و فروش"})
    Me.CMB_Report.Location = New System.Drawing.Point(12, 363)
    Me.CMB_Report.Name = "CMB_Report"
    Me.CMB_Report.Size = New System.Drawing.Size(144, 37)
    Me.CMB_Report.TabIndex = 24
    Me.CMB_Report.Value = -1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(162, 367)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label1.Size = New System.Drawing.Size(85, 29)
    Me.Label1.TabIndex = 23
    Me.Label1.Text = "نوع گزارش:"
    '
    'Z_S_Anbar1
    '
    Me.Z_S_Anbar1.BackColor = System.Drawing.Color.Transparent
    Me.Z_S_Anbar1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_S_Anbar1.Location = New System.Drawing.Point(12, 78)
    Me.Z_S_Anbar1.Name = "Z_S_Anbar1"
    Me.Z_S_Anbar1.Size = New System.Drawing.Size(489, 41)
    Me.Z_S_Anbar1.TabIndex = 1
    Me.Z_S_Anbar1.z_Caption = "کد انبار:"
    Me.Z_S_Anbar1.z_Filde_Name = "A_T_Anbar"
    Me.Z_S_Anbar1.z_ID = "0"
    Me.Z_S_Anbar1.z_ID_Name = "Code_AN"
    Me.Z_S_Anbar1.z_Name_Name = "Name_AN"
    Me.Z_S_Anbar1.z_Noe = Z_SH.Ze_Noe_Main.zn_A_T_Anbar
    Me.Z_S_Anbar1.Z_NoeCode = 0
    Me.Z_S_Anbar1.Z_SQL = Nothing
    '
    'Z_S_Kala1
    '
    Me.Z_S_Kala1.BackColor = System.Drawing.Color.Transparent
    Me.Z_S_Kala1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_S_Kala1.Location = New System.Drawing.Point(12, 23)
    Me.Z_S_Kala1.Name = "Z_S_Kala1"
    Me.Z_S_Kala1.Size = New System.Drawing.Size(489, 41)
    Me.Z_S_Kala1.TabIndex = 0
    Me.Z_S_Kala1.z_Caption = "کد کالا:  "
    Me.Z_S_Kala1.z_Filde_Name = "A_T_Kala"
    Me.Z_S_Kala1.z_ID = "0"
    Me.Z_S_Kala1.z_ID_Name = "Code_K"
    Me.Z_S_Kala1.z_Name_Name = "Name_K"
    Me.Z_S_Kala1.z_Noe = Z_SH.Ze_Noe_Main.zn_A_T_Kala
    Me.Z_S_Kala1.Z_NoeCode = 0
    Me.Z_S_Kala1.Z_SQL = Nothing
    '
    'Z_Date2
    '
    Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
    Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Z_Date2.Enabled = False
    Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_Date2.IS_NextFocus = True
    Me.Z_Date2.Location = New System.Drawing.Point(12, 250)
    Me.Z_Date2.Name = "Z_Date2"
    Me.Z_Date2.Size = New System.Drawing.Size(163, 41)
    Me.Z_Date2.TabIndex = 16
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
    Me.Z_Date1.Location = New System.Drawing.Point(206, 250)
    Me.Z_Date1.Name = "Z_Date1"
    Me.Z_Date1.Size = New System.Drawing.Size(163, 41)
    Me.Z_Date1.TabIndex = 14
    Me.Z_Date1.Value = "1387/01/01"
    Me.Z_Date1.Z_IS_No_Roz = False
    Me.Z_Date1.z_IS_No_Sale = True
    '
    'CHB_Shobe
    '
    Me.CHB_Shobe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CHB_Shobe.AutoSize = True
    Me.CHB_Shobe.BackColor = System.Drawing.Color.Transparent
    Me.CHB_Shobe.IS_NextFocus = True
    Me.CHB_Shobe.Location = New System.Drawing.Point(438, 419)
    Me.CHB_Shobe.Name = "CHB_Shobe"
    Me.CHB_Shobe.Size = New System.Drawing.Size(68, 33)
    Me.CHB_Shobe.TabIndex = 62
    Me.CHB_Shobe.Text = "شعبه:"
    Me.CHB_Shobe.UseVisualStyleBackColor = False
    '
    'Z_SH_Shobe
    '
    Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
    Me.Z_SH_Shobe.Enabled = False
    Me.Z_SH_Shobe.Location = New System.Drawing.Point(12, 416)
    Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
    Me.Z_SH_Shobe.Size = New System.Drawing.Size(425, 36)
    Me.Z_SH_Shobe.TabIndex = 63
    Me.Z_SH_Shobe.z_Caption = ""
    Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
    Me.Z_SH_Shobe.z_ID = "0"
    Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
    Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
    Me.Z_SH_Shobe.z_Noe = Z_SH.Ze_Noe_Main.zn_S_Shobe
    Me.Z_SH_Shobe.Z_NoeCode = 0
    Me.Z_SH_Shobe.Z_SQL = Nothing
    '
    'Frm_A_G_Kardex
    '
    Me.CancelButton = Me.CmdExit
    Me.ClientSize = New System.Drawing.Size(524, 535)
    Me.Controls.Add(Me.CHB_Shobe)
    Me.Controls.Add(Me.Z_SH_Shobe)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.CMB_Report)
    Me.Controls.Add(Me.lblTa3)
    Me.Controls.Add(Me.txtMojody2)
    Me.Controls.Add(Me.txtMojody1)
    Me.Controls.Add(Me.CHB_Mojody)
    Me.Controls.Add(Me.lblAz3)
    Me.Controls.Add(Me.CMB_Faktor)
    Me.Controls.Add(Me.CHB_Faktor)
    Me.Controls.Add(Me.Z_S_Anbar1)
    Me.Controls.Add(Me.Z_S_Kala1)
    Me.Controls.Add(Me.CMB_User)
    Me.Controls.Add(Me.CMB_Noe)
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
    Me.Name = "Frm_A_G_Kardex"
    Me.Text = "گزارش کاردکس کالا"
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents CmdExit As System.Windows.Forms.Button
  Friend WithEvents CmdReport As System.Windows.Forms.Button
  Friend WithEvents CHB_Code As RALVELIN.Tools.Checkbox
  Friend WithEvents Z_Date1 As Z_Date
  Friend WithEvents TxTCode1 As RALVELIN.Tools.Textbox
  Friend WithEvents TxTCode2 As RALVELIN.Tools.Textbox
  Friend WithEvents Z_Date2 As Z_Date
  Friend WithEvents CHB_Date As RALVELIN.Tools.Checkbox
  Friend WithEvents lblAz1 As System.Windows.Forms.Label
  Friend WithEvents lblAz2 As System.Windows.Forms.Label
  Friend WithEvents lblTa2 As System.Windows.Forms.Label
  Friend WithEvents lblTa1 As System.Windows.Forms.Label
  Friend WithEvents CHB_NoeSanad As RALVELIN.Tools.Checkbox
  Friend WithEvents CHB_User As RALVELIN.Tools.Checkbox
  Friend WithEvents CMB_Noe As RALVELIN.Tools.ComboBox
  Friend WithEvents CMB_User As RALVELIN.Tools.ComboBox
  Friend WithEvents CmdSaveRepor As System.Windows.Forms.Button
  Friend WithEvents Z_S_Kala1 As Z_SH
  Friend WithEvents Z_S_Anbar1 As Z_SH
  Friend WithEvents CMB_Faktor As RALVELIN.Tools.ComboBox
  Friend WithEvents CHB_Faktor As RALVELIN.Tools.Checkbox
  Friend WithEvents lblTa3 As System.Windows.Forms.Label
  Friend WithEvents txtMojody2 As RALVELIN.Tools.Textbox
  Friend WithEvents txtMojody1 As RALVELIN.Tools.Textbox
  Friend WithEvents CHB_Mojody As RALVELIN.Tools.Checkbox
  Friend WithEvents lblAz3 As System.Windows.Forms.Label
  Friend WithEvents CMB_Report As RALVELIN.Tools.ComboBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CHB_Shobe As RALVELIN.Tools.Checkbox
  Friend WithEvents Z_SH_Shobe As Z_SH
End Class
