<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Dore
    Inherits ESH.Tools.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CHB_Diff = New ESH.Tools.Checkbox()
        Me.cmd_Hesab = New System.Windows.Forms.Button()
        Me.lblDif = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CMB_BGM1 = New ESH.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSharh1 = New ESH.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode1 = New ESH.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CHB_Hz = New ESH.Tools.Checkbox()
        Me.CHB_PR = New ESH.Tools.Checkbox()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CMB_Dore = New ESH.Tools.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSharh2 = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CMB_BGM2 = New ESH.Tools.ComboBox()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtCode2 = New ESH.Tools.Textbox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Checkbox1 = New ESH.Tools.Checkbox()
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl()
        Me.Z_Hesab2 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
        Me.Z_Hesab1 = New Sarresid.Z_Hesab()
        Me.Checkbox2 = New ESH.Tools.Checkbox()
        Me.Z_SH_Shobe = New Sarresid.Z_SH()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 21)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(784, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلا" & _
                "عات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.Location = New System.Drawing.Point(12, 113)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Size = New System.Drawing.Size(890, 241)
        Me.DGW.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CHB_Diff)
        Me.GroupBox1.Controls.Add(Me.cmd_Hesab)
        Me.GroupBox1.Controls.Add(Me.lblDif)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 588)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(890, 62)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'CHB_Diff
        '
        Me.CHB_Diff.AutoSize = True
        Me.CHB_Diff.IS_NextFocus = True
        Me.CHB_Diff.Location = New System.Drawing.Point(746, 22)
        Me.CHB_Diff.Name = "CHB_Diff"
        Me.CHB_Diff.Size = New System.Drawing.Size(138, 33)
        Me.CHB_Diff.TabIndex = 4
        Me.CHB_Diff.Text = "مشاهده مغایرتها"
        Me.CHB_Diff.UseVisualStyleBackColor = True
        Me.CHB_Diff.Visible = False
        '
        'cmd_Hesab
        '
        Me.cmd_Hesab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_Hesab.BackColor = System.Drawing.Color.SteelBlue
        Me.cmd_Hesab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Hesab.Location = New System.Drawing.Point(129, 21)
        Me.cmd_Hesab.Name = "cmd_Hesab"
        Me.cmd_Hesab.Size = New System.Drawing.Size(218, 35)
        Me.cmd_Hesab.TabIndex = 3
        Me.cmd_Hesab.Text = "ایجاد حسابها در دوره جدید"
        Me.cmd_Hesab.UseVisualStyleBackColor = False
        Me.cmd_Hesab.Visible = False
        '
        'lblDif
        '
        Me.lblDif.BackColor = System.Drawing.Color.Transparent
        Me.lblDif.ForeColor = System.Drawing.Color.Maroon
        Me.lblDif.Location = New System.Drawing.Point(353, 24)
        Me.lblDif.Name = "lblDif"
        Me.lblDif.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblDif.Size = New System.Drawing.Size(396, 29)
        Me.lblDif.TabIndex = 2
        Me.lblDif.Text = "مغایرت"
        Me.lblDif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDif.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(108, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(68, 29)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نوع سند:"
        '
        'CMB_BGM1
        '
        Me.CMB_BGM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_BGM1.FormattingEnabled = True
        Me.CMB_BGM1.IS_NextFocus = True
        Me.CMB_BGM1.Items.AddRange(New Object() {"يادداشت شخصي", "سند موقت", "سند قطعي"})
        Me.CMB_BGM1.Location = New System.Drawing.Point(6, 26)
        Me.CMB_BGM1.Name = "CMB_BGM1"
        Me.CMB_BGM1.Size = New System.Drawing.Size(96, 37)
        Me.CMB_BGM1.TabIndex = 7
        Me.CMB_BGM1.Value = -1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(412, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(79, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "شرح سند:"
        '
        'txtSharh1
        '
        Me.txtSharh1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh1.IS_NextFocus = True
        Me.txtSharh1.IS_No_Clear = False
        Me.txtSharh1.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtSharh1.IS_Validate = False
        Me.txtSharh1.Location = New System.Drawing.Point(175, 26)
        Me.txtSharh1.MaxLength = 150
        Me.txtSharh1.Name = "txtSharh1"
        Me.txtSharh1.Size = New System.Drawing.Size(231, 36)
        Me.txtSharh1.TabIndex = 5
        Me.txtSharh1.Value = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(633, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(78, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "تاريخ سند:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(802, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "شماره سند:"
        '
        'txtCode1
        '
        Me.txtCode1.IS_NextFocus = True
        Me.txtCode1.IS_No_Clear = False
        Me.txtCode1.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtCode1.IS_Validate = False
        Me.txtCode1.Location = New System.Drawing.Point(715, 26)
        Me.txtCode1.MaxLength = 7
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Size = New System.Drawing.Size(84, 36)
        Me.txtCode1.TabIndex = 1
        Me.txtCode1.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox2.Controls.Add(Me.CHB_Hz)
        Me.GroupBox2.Controls.Add(Me.txtSharh1)
        Me.GroupBox2.Controls.Add(Me.CHB_PR)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.CMB_BGM1)
        Me.GroupBox2.Controls.Add(Me.Z_Date1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtCode1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(890, 99)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "سال مبداء / سند اختتاميه"
        '
        'CHB_Hz
        '
        Me.CHB_Hz.AutoSize = True
        Me.CHB_Hz.Checked = True
        Me.CHB_Hz.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_Hz.IS_NextFocus = True
        Me.CHB_Hz.Location = New System.Drawing.Point(504, 62)
        Me.CHB_Hz.Name = "CHB_Hz"
        Me.CHB_Hz.Size = New System.Drawing.Size(202, 33)
        Me.CHB_Hz.TabIndex = 7
        Me.CHB_Hz.Text = "انتقال به تفکیک مرکز هزینه"
        Me.CHB_Hz.UseVisualStyleBackColor = True
        '
        'CHB_PR
        '
        Me.CHB_PR.AutoSize = True
        Me.CHB_PR.Checked = True
        Me.CHB_PR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHB_PR.IS_NextFocus = True
        Me.CHB_PR.Location = New System.Drawing.Point(717, 61)
        Me.CHB_PR.Name = "CHB_PR"
        Me.CHB_PR.Size = New System.Drawing.Size(165, 33)
        Me.CHB_PR.TabIndex = 6
        Me.CHB_PR.Text = "انتقال به تفکیک پروژه"
        Me.CHB_PR.UseVisualStyleBackColor = True
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(492, 27)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(135, 35)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.CMB_Dore)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtSharh2)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.CMB_BGM2)
        Me.GroupBox3.Controls.Add(Me.Z_Date2)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtCode2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 466)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(890, 128)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "سال مقصد / سند افتتاحيه"
        '
        'CMB_Dore
        '
        Me.CMB_Dore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Dore.FormattingEnabled = True
        Me.CMB_Dore.IS_NextFocus = True
        Me.CMB_Dore.Location = New System.Drawing.Point(571, 35)
        Me.CMB_Dore.Name = "CMB_Dore"
        Me.CMB_Dore.Size = New System.Drawing.Size(269, 37)
        Me.CMB_Dore.TabIndex = 9
        Me.CMB_Dore.Value = -1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(837, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(47, 29)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "دوره:"
        '
        'txtSharh2
        '
        Me.txtSharh2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSharh2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSharh2.IS_NextFocus = True
        Me.txtSharh2.IS_No_Clear = False
        Me.txtSharh2.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtSharh2.IS_Validate = False
        Me.txtSharh2.Location = New System.Drawing.Point(175, 83)
        Me.txtSharh2.MaxLength = 150
        Me.txtSharh2.Name = "txtSharh2"
        Me.txtSharh2.Size = New System.Drawing.Size(612, 36)
        Me.txtSharh2.TabIndex = 5
        Me.txtSharh2.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(802, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(79, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "شرح سند:"
        '
        'CMB_BGM2
        '
        Me.CMB_BGM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_BGM2.Enabled = False
        Me.CMB_BGM2.FormattingEnabled = True
        Me.CMB_BGM2.IS_NextFocus = True
        Me.CMB_BGM2.Items.AddRange(New Object() {"يادداشت شخصي", "سند موقت", "سند قطعي"})
        Me.CMB_BGM2.Location = New System.Drawing.Point(6, 83)
        Me.CMB_BGM2.Name = "CMB_BGM2"
        Me.CMB_BGM2.Size = New System.Drawing.Size(96, 37)
        Me.CMB_BGM2.TabIndex = 7
        Me.CMB_BGM2.Value = -1
        '
        'Z_Date2
        '
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(7, 36)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(229, 35)
        Me.Z_Date2.TabIndex = 3
        Me.Z_Date2.Value = "1387/01/01"
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(108, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(68, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "نوع سند:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(242, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(78, 29)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "تاريخ سند:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(479, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(86, 29)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "شماره سند:"
        '
        'txtCode2
        '
        Me.txtCode2.IS_NextFocus = True
        Me.txtCode2.IS_No_Clear = False
        Me.txtCode2.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtCode2.IS_Validate = False
        Me.txtCode2.Location = New System.Drawing.Point(326, 35)
        Me.txtCode2.MaxLength = 7
        Me.txtCode2.Name = "txtCode2"
        Me.txtCode2.Size = New System.Drawing.Size(147, 36)
        Me.txtCode2.TabIndex = 1
        Me.txtCode2.Value = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Checkbox1)
        Me.GroupBox4.Controls.Add(Me.Z_Sarfasl2)
        Me.GroupBox4.Controls.Add(Me.Z_Hesab2)
        Me.GroupBox4.Controls.Add(Me.Z_Sarfasl1)
        Me.GroupBox4.Controls.Add(Me.Z_Hesab1)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 348)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(890, 118)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        '
        'Checkbox1
        '
        Me.Checkbox1.AutoSize = True
        Me.Checkbox1.IS_NextFocus = True
        Me.Checkbox1.Location = New System.Drawing.Point(635, 4)
        Me.Checkbox1.Name = "Checkbox1"
        Me.Checkbox1.Size = New System.Drawing.Size(249, 33)
        Me.Checkbox1.TabIndex = 0
        Me.Checkbox1.Text = "استفاده از حساب افتتاحیه و اختتامیه"
        Me.Checkbox1.UseVisualStyleBackColor = True
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Enabled = False
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(7, 75)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(272, 36)
        Me.Z_Sarfasl2.TabIndex = 4
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.Z_Sarfasl2.z_ID = CType(0, Long)
        Me.Z_Sarfasl2.z_IsCode_H = True
        Me.Z_Sarfasl2.z_obj_Hesab = Me.Z_Hesab2
        '
        'Z_Hesab2
        '
        Me.Z_Hesab2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab2.Enabled = False
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(282, 73)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(602, 41)
        Me.Z_Hesab2.TabIndex = 3
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = "افتتاحیه:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Enabled = False
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(7, 36)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(272, 36)
        Me.Z_Sarfasl1.TabIndex = 2
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Enabled = False
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(282, 34)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(602, 41)
        Me.Z_Hesab1.TabIndex = 1
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = "اختتامیه:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'Checkbox2
        '
        Me.Checkbox2.AutoSize = True
        Me.Checkbox2.Checked = True
        Me.Checkbox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Checkbox2.IS_NextFocus = True
        Me.Checkbox2.Location = New System.Drawing.Point(706, 466)
        Me.Checkbox2.Name = "Checkbox2"
        Me.Checkbox2.Size = New System.Drawing.Size(190, 33)
        Me.Checkbox2.TabIndex = 5
        Me.Checkbox2.Text = "سال مقصد / سند افتتاحيه"
        Me.Checkbox2.UseVisualStyleBackColor = True
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(7, 63)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(475, 36)
        Me.Z_SH_Shobe.TabIndex = 56
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_HS_Dore
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(914, 657)
        Me.Controls.Add(Me.Checkbox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_Dore"
        Me.Text = "صدور سند اختتاميه/افتتاحيه"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CMB_BGM1 As ESH.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh1 As ESH.Tools.Textbox
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode1 As ESH.Tools.Textbox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSharh2 As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CMB_BGM2 As ESH.Tools.ComboBox
    Friend WithEvents Z_Date2 As Sarresid.Z_Date
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCode2 As ESH.Tools.Textbox
    Friend WithEvents CMB_Dore As ESH.Tools.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl2 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab2 As Sarresid.Z_Hesab
    Friend WithEvents Z_Sarfasl1 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab1 As Sarresid.Z_Hesab
    Friend WithEvents Checkbox1 As ESH.Tools.Checkbox
    Friend WithEvents lblDif As System.Windows.Forms.Label
    Friend WithEvents Checkbox2 As ESH.Tools.Checkbox
    Friend WithEvents cmd_Hesab As System.Windows.Forms.Button
    Friend WithEvents CHB_Diff As ESH.Tools.Checkbox
    Friend WithEvents CHB_PR As ESH.Tools.Checkbox
    Friend WithEvents CHB_Hz As ESH.Tools.Checkbox
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
