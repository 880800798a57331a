<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Setting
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbNoe = New ESH.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Sharh_A_K_Ebtal = New ESH.Tools.Textbox()
        Me.Sharh_A_Faktor_11 = New ESH.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Sharh_A_Faktor_12 = New ESH.Tools.Textbox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Sharh_A_F_Ebtal = New ESH.Tools.Textbox()
        Me.Sharh_A_Faktor_21 = New ESH.Tools.Textbox()
        Me.Sharh_A_Faktor_22 = New ESH.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Sharh_A_Faktor_KH = New ESH.Tools.Textbox()
        Me.Sharh_A_Faktor_1 = New ESH.Tools.Textbox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Sharh_A_Faktor_30 = New ESH.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GRP = New System.Windows.Forms.GroupBox()
        Me.Z_Sarfasl1 = New Z_Sarfasl()
        Me.Z_Hesab1 = New Z_Hesab()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_Sarfasl2 = New Z_Sarfasl()
        Me.Z_Hesab2 = New Z_Hesab()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Z_Sarfasl3 = New Z_Sarfasl()
        Me.Z_Hesab3 = New Z_Hesab()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Z_S_Hesab = New Z_Hesab()
        Me.Z_S_Hesab2 = New Z_Hesab()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox1 = New ESH.Tools.Textbox()
        Me.Z_Sarfasl4 = New Z_Sarfasl()
        Me.Z_Hesab4 = New Z_Hesab()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox2 = New ESH.Tools.Textbox()
        Me.Z_Sarfasl5 = New Z_Sarfasl()
        Me.Z_Hesab5 = New Z_Hesab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbUser = New ESH.Tools.ComboBox()
        Me.CH_Person = New ESH.Tools.Checkbox()
        Me.CMB_Price = New ESH.Tools.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CH_Mojodi = New ESH.Tools.Checkbox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbNoe_Sanad = New ESH.Tools.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtCodeK = New ESH.Tools.Textbox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCodeF = New ESH.Tools.Textbox()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.SuspendLayout()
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
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(694, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 24)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.txtCodeF)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtCodeK)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 607)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(801, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'cmbNoe
        '
        Me.cmbNoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe.FormattingEnabled = True
        Me.cmbNoe.IS_NextFocus = True
        Me.cmbNoe.Items.AddRange(New Object() {"استفاده از كد كالا", "استفاده از باركد كالا"})
        Me.cmbNoe.Location = New System.Drawing.Point(563, 259)
        Me.cmbNoe.Name = "cmbNoe"
        Me.cmbNoe.Size = New System.Drawing.Size(175, 37)
        Me.cmbNoe.TabIndex = 2
        Me.cmbNoe.Value = -1
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(744, 263)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 29)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "نوع باركد"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(803, 219)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Sharh_A_K_Ebtal)
        Me.TabPage1.Controls.Add(Me.Sharh_A_Faktor_11)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Sharh_A_Faktor_12)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(795, 177)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "فاكتور خريد"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(699, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 29)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ابطال فاكتور:"
        '
        'Sharh_A_K_Ebtal
        '
        Me.Sharh_A_K_Ebtal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_K_Ebtal.IS_NextFocus = True
        Me.Sharh_A_K_Ebtal.IS_No_Clear = False
        Me.Sharh_A_K_Ebtal.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_K_Ebtal.IS_Validate = False
        Me.Sharh_A_K_Ebtal.Location = New System.Drawing.Point(5, 119)
        Me.Sharh_A_K_Ebtal.MaxLength = 100
        Me.Sharh_A_K_Ebtal.Name = "Sharh_A_K_Ebtal"
        Me.Sharh_A_K_Ebtal.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_K_Ebtal.TabIndex = 5
        Me.Sharh_A_K_Ebtal.Value = ""
        '
        'Sharh_A_Faktor_11
        '
        Me.Sharh_A_Faktor_11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_11.IS_NextFocus = True
        Me.Sharh_A_Faktor_11.IS_No_Clear = False
        Me.Sharh_A_Faktor_11.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_11.IS_Validate = False
        Me.Sharh_A_Faktor_11.Location = New System.Drawing.Point(5, 19)
        Me.Sharh_A_Faktor_11.MaxLength = 150
        Me.Sharh_A_Faktor_11.Name = "Sharh_A_Faktor_11"
        Me.Sharh_A_Faktor_11.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_11.TabIndex = 1
        Me.Sharh_A_Faktor_11.Value = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(698, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "فاكتور خريد:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(671, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 29)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "برگشت از خريد:"
        '
        'Sharh_A_Faktor_12
        '
        Me.Sharh_A_Faktor_12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_12.IS_NextFocus = True
        Me.Sharh_A_Faktor_12.IS_No_Clear = False
        Me.Sharh_A_Faktor_12.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_12.IS_Validate = False
        Me.Sharh_A_Faktor_12.Location = New System.Drawing.Point(5, 68)
        Me.Sharh_A_Faktor_12.MaxLength = 100
        Me.Sharh_A_Faktor_12.Name = "Sharh_A_Faktor_12"
        Me.Sharh_A_Faktor_12.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_12.TabIndex = 3
        Me.Sharh_A_Faktor_12.Value = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Sharh_A_F_Ebtal)
        Me.TabPage2.Controls.Add(Me.Sharh_A_Faktor_21)
        Me.TabPage2.Controls.Add(Me.Sharh_A_Faktor_22)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(795, 177)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "فاكتور فروش"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Sharh_A_F_Ebtal
        '
        Me.Sharh_A_F_Ebtal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_F_Ebtal.IS_NextFocus = True
        Me.Sharh_A_F_Ebtal.IS_No_Clear = False
        Me.Sharh_A_F_Ebtal.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_F_Ebtal.IS_Validate = False
        Me.Sharh_A_F_Ebtal.Location = New System.Drawing.Point(5, 119)
        Me.Sharh_A_F_Ebtal.MaxLength = 100
        Me.Sharh_A_F_Ebtal.Name = "Sharh_A_F_Ebtal"
        Me.Sharh_A_F_Ebtal.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_F_Ebtal.TabIndex = 5
        Me.Sharh_A_F_Ebtal.Value = ""
        '
        'Sharh_A_Faktor_21
        '
        Me.Sharh_A_Faktor_21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_21.BackColor = System.Drawing.Color.White
        Me.Sharh_A_Faktor_21.IS_NextFocus = True
        Me.Sharh_A_Faktor_21.IS_No_Clear = False
        Me.Sharh_A_Faktor_21.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_21.IS_Validate = False
        Me.Sharh_A_Faktor_21.Location = New System.Drawing.Point(5, 19)
        Me.Sharh_A_Faktor_21.MaxLength = 150
        Me.Sharh_A_Faktor_21.Name = "Sharh_A_Faktor_21"
        Me.Sharh_A_Faktor_21.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_21.TabIndex = 1
        Me.Sharh_A_Faktor_21.Value = ""
        '
        'Sharh_A_Faktor_22
        '
        Me.Sharh_A_Faktor_22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_22.IS_NextFocus = True
        Me.Sharh_A_Faktor_22.IS_No_Clear = False
        Me.Sharh_A_Faktor_22.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_22.IS_Validate = False
        Me.Sharh_A_Faktor_22.Location = New System.Drawing.Point(5, 68)
        Me.Sharh_A_Faktor_22.MaxLength = 100
        Me.Sharh_A_Faktor_22.Name = "Sharh_A_Faktor_22"
        Me.Sharh_A_Faktor_22.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_22.TabIndex = 3
        Me.Sharh_A_Faktor_22.Value = ""
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(699, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 29)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ابطال فاكتور:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(690, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(99, 29)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "فاكتور فروش:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(663, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(126, 29)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "برگشت از فروش:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Sharh_A_Faktor_KH)
        Me.TabPage3.Controls.Add(Me.Sharh_A_Faktor_1)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Sharh_A_Faktor_30)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(795, 177)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "حواله ها"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(679, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(105, 29)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "فاکتور خدمات:"
        '
        'Sharh_A_Faktor_KH
        '
        Me.Sharh_A_Faktor_KH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_KH.IS_NextFocus = True
        Me.Sharh_A_Faktor_KH.IS_No_Clear = False
        Me.Sharh_A_Faktor_KH.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_KH.IS_Validate = False
        Me.Sharh_A_Faktor_KH.Location = New System.Drawing.Point(6, 123)
        Me.Sharh_A_Faktor_KH.MaxLength = 60
        Me.Sharh_A_Faktor_KH.Name = "Sharh_A_Faktor_KH"
        Me.Sharh_A_Faktor_KH.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_KH.TabIndex = 5
        Me.Sharh_A_Faktor_KH.Value = ""
        '
        'Sharh_A_Faktor_1
        '
        Me.Sharh_A_Faktor_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_1.BackColor = System.Drawing.Color.White
        Me.Sharh_A_Faktor_1.IS_NextFocus = True
        Me.Sharh_A_Faktor_1.IS_No_Clear = False
        Me.Sharh_A_Faktor_1.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_1.IS_Validate = False
        Me.Sharh_A_Faktor_1.Location = New System.Drawing.Point(5, 19)
        Me.Sharh_A_Faktor_1.MaxLength = 60
        Me.Sharh_A_Faktor_1.Name = "Sharh_A_Faktor_1"
        Me.Sharh_A_Faktor_1.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_1.TabIndex = 1
        Me.Sharh_A_Faktor_1.Value = ""
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(689, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 29)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "حواله بين انبار:"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(701, 68)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(83, 29)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "حواله توليد:"
        '
        'Sharh_A_Faktor_30
        '
        Me.Sharh_A_Faktor_30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_A_Faktor_30.IS_NextFocus = True
        Me.Sharh_A_Faktor_30.IS_No_Clear = False
        Me.Sharh_A_Faktor_30.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.Sharh_A_Faktor_30.IS_Validate = False
        Me.Sharh_A_Faktor_30.Location = New System.Drawing.Point(5, 68)
        Me.Sharh_A_Faktor_30.MaxLength = 60
        Me.Sharh_A_Faktor_30.Name = "Sharh_A_Faktor_30"
        Me.Sharh_A_Faktor_30.Size = New System.Drawing.Size(660, 36)
        Me.Sharh_A_Faktor_30.TabIndex = 3
        Me.Sharh_A_Faktor_30.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(145, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 29)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "طول كد كالا:"
        '
        'txtCode
        '
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Money
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(71, 259)
        Me.txtCode.MaxLength = 1
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(68, 36)
        Me.txtCode.TabIndex = 15
        Me.txtCode.Value = 0L
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(14, 263)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(57, 29)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "كاراكتر"
        '
        'GRP
        '
        Me.GRP.Controls.Add(Me.Z_Sarfasl1)
        Me.GRP.Controls.Add(Me.Z_Hesab1)
        Me.GRP.Location = New System.Drawing.Point(10, 20)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(778, 69)
        Me.GRP.TabIndex = 23
        Me.GRP.TabStop = False
        Me.GRP.Text = "درآمد تخفيفات خريد"
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(5, 25)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(272, 36)
        Me.Z_Sarfasl1.TabIndex = 19
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(283, 25)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(490, 36)
        Me.Z_Hesab1.TabIndex = 18
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Z_Sarfasl2)
        Me.GroupBox2.Controls.Add(Me.Z_Hesab2)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 95)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(779, 69)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "هزينه تخفيفات فروش"
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(5, 25)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(272, 36)
        Me.Z_Sarfasl2.TabIndex = 19
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.Z_Sarfasl2.z_ID = CType(0, Long)
        Me.Z_Sarfasl2.z_IsCode_H = True
        Me.Z_Sarfasl2.z_obj_Hesab = Me.Z_Hesab2
        '
        'Z_Hesab2
        '
        Me.Z_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(283, 25)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(490, 36)
        Me.Z_Hesab2.TabIndex = 18
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = "كد حساب:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Z_Sarfasl3)
        Me.GroupBox3.Controls.Add(Me.Z_Hesab3)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(779, 69)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "هزينه بازاریابی بر عهده شرکت"
        '
        'Z_Sarfasl3
        '
        Me.Z_Sarfasl3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl3.Location = New System.Drawing.Point(5, 25)
        Me.Z_Sarfasl3.Name = "Z_Sarfasl3"
        Me.Z_Sarfasl3.Size = New System.Drawing.Size(272, 36)
        Me.Z_Sarfasl3.TabIndex = 19
        Me.Z_Sarfasl3.z_Caption = "سرفصل:"
        Me.Z_Sarfasl3.z_ID = CType(0, Long)
        Me.Z_Sarfasl3.z_IsCode_H = True
        Me.Z_Sarfasl3.z_obj_Hesab = Me.Z_Hesab3
        '
        'Z_Hesab3
        '
        Me.Z_Hesab3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab3.Location = New System.Drawing.Point(283, 25)
        Me.Z_Hesab3.Name = "Z_Hesab3"
        Me.Z_Hesab3.Size = New System.Drawing.Size(490, 36)
        Me.Z_Hesab3.TabIndex = 18
        Me.Z_Hesab3.z_Auto_Complete = True
        Me.Z_Hesab3.z_Caption = "كد حساب:"
        Me.Z_Hesab3.z_ID = ""
        Me.Z_Hesab3.z_IS_EndSelect = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Location = New System.Drawing.Point(12, 382)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.RightToLeftLayout = True
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(803, 219)
        Me.TabControl2.TabIndex = 27
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Z_S_Hesab)
        Me.TabPage4.Controls.Add(Me.Z_S_Hesab2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(795, 177)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "حسابهاي پيش فرض"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Z_S_Hesab
        '
        Me.Z_S_Hesab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab.Location = New System.Drawing.Point(11, 23)
        Me.Z_S_Hesab.Name = "Z_S_Hesab"
        Me.Z_S_Hesab.Size = New System.Drawing.Size(776, 36)
        Me.Z_S_Hesab.TabIndex = 19
        Me.Z_S_Hesab.z_Auto_Complete = True
        Me.Z_S_Hesab.z_Caption = "حساب پيش فرض فروشندگان:"
        Me.Z_S_Hesab.z_ID = ""
        Me.Z_S_Hesab.z_IS_EndSelect = False
        '
        'Z_S_Hesab2
        '
        Me.Z_S_Hesab2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab2.Location = New System.Drawing.Point(11, 65)
        Me.Z_S_Hesab2.Name = "Z_S_Hesab2"
        Me.Z_S_Hesab2.Size = New System.Drawing.Size(776, 36)
        Me.Z_S_Hesab2.TabIndex = 20
        Me.Z_S_Hesab2.z_Auto_Complete = True
        Me.Z_S_Hesab2.z_Caption = "حساب پيش فرض خريداران:"
        Me.Z_S_Hesab2.z_ID = ""
        Me.Z_S_Hesab2.z_IS_EndSelect = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GRP)
        Me.TabPage5.Controls.Add(Me.GroupBox2)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(795, 177)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "تخفيفات"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox4)
        Me.TabPage6.Controls.Add(Me.GroupBox5)
        Me.TabPage6.Location = New System.Drawing.Point(4, 38)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(795, 177)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "ماليات بر ارزش افزوده"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.Z_Sarfasl4)
        Me.GroupBox4.Controls.Add(Me.Z_Hesab4)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 20)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(778, 69)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ماليات بر ازش افزوده"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(718, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 29)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "درصد:"
        '
        'TextBox1
        '
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.TextBox1.IS_Validate = False
        Me.TextBox1.Location = New System.Drawing.Point(661, 27)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 36)
        Me.TextBox1.TabIndex = 21
        Me.TextBox1.Value = ""
        '
        'Z_Sarfasl4
        '
        Me.Z_Sarfasl4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl4.Location = New System.Drawing.Point(5, 25)
        Me.Z_Sarfasl4.Name = "Z_Sarfasl4"
        Me.Z_Sarfasl4.Size = New System.Drawing.Size(241, 36)
        Me.Z_Sarfasl4.TabIndex = 19
        Me.Z_Sarfasl4.z_Caption = "سرفصل:"
        Me.Z_Sarfasl4.z_ID = CType(0, Long)
        Me.Z_Sarfasl4.z_IsCode_H = True
        Me.Z_Sarfasl4.z_obj_Hesab = Me.Z_Hesab4
        '
        'Z_Hesab4
        '
        Me.Z_Hesab4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab4.Location = New System.Drawing.Point(252, 25)
        Me.Z_Hesab4.Name = "Z_Hesab4"
        Me.Z_Hesab4.Size = New System.Drawing.Size(403, 36)
        Me.Z_Hesab4.TabIndex = 18
        Me.Z_Hesab4.z_Auto_Complete = True
        Me.Z_Hesab4.z_Caption = "كد حساب:"
        Me.Z_Hesab4.z_ID = ""
        Me.Z_Hesab4.z_IS_EndSelect = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.TextBox2)
        Me.GroupBox5.Controls.Add(Me.Z_Sarfasl5)
        Me.GroupBox5.Controls.Add(Me.Z_Hesab5)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 95)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(779, 69)
        Me.GroupBox5.TabIndex = 26
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "عوارض"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(718, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 29)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "درصد:"
        '
        'TextBox2
        '
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(661, 25)
        Me.TextBox2.MaxLength = 3
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(51, 36)
        Me.TextBox2.TabIndex = 23
        Me.TextBox2.Value = ""
        '
        'Z_Sarfasl5
        '
        Me.Z_Sarfasl5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl5.Location = New System.Drawing.Point(5, 25)
        Me.Z_Sarfasl5.Name = "Z_Sarfasl5"
        Me.Z_Sarfasl5.Size = New System.Drawing.Size(241, 36)
        Me.Z_Sarfasl5.TabIndex = 19
        Me.Z_Sarfasl5.z_Caption = "سرفصل:"
        Me.Z_Sarfasl5.z_ID = CType(0, Long)
        Me.Z_Sarfasl5.z_IsCode_H = True
        Me.Z_Sarfasl5.z_obj_Hesab = Me.Z_Hesab5
        '
        'Z_Hesab5
        '
        Me.Z_Hesab5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab5.Location = New System.Drawing.Point(252, 25)
        Me.Z_Hesab5.Name = "Z_Hesab5"
        Me.Z_Hesab5.Size = New System.Drawing.Size(403, 36)
        Me.Z_Hesab5.TabIndex = 18
        Me.Z_Hesab5.z_Auto_Complete = True
        Me.Z_Hesab5.z_Caption = "كد حساب:"
        Me.Z_Hesab5.z_ID = ""
        Me.Z_Hesab5.z_IS_EndSelect = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 38)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(795, 177)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "ساير"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(514, 322)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(299, 29)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "سطح دسترسي كاربران در قطعي كردن فاكتور:"
        '
        'cmbUser
        '
        Me.cmbUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Items.AddRange(New Object() {"استفاده از كد كالا", "استفاده از باركد كالا"})
        Me.cmbUser.Location = New System.Drawing.Point(313, 318)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(195, 37)
        Me.cmbUser.TabIndex = 28
        Me.cmbUser.Value = -1
        '
        'CH_Person
        '
        Me.CH_Person.AutoSize = True
        Me.CH_Person.IS_NextFocus = True
        Me.CH_Person.Location = New System.Drawing.Point(21, 352)
        Me.CH_Person.Name = "CH_Person"
        Me.CH_Person.Size = New System.Drawing.Size(184, 33)
        Me.CH_Person.TabIndex = 30
        Me.CH_Person.Text = "استفاده از بانک مشتریان"
        Me.CH_Person.UseVisualStyleBackColor = True
        '
        'CMB_Price
        '
        Me.CMB_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMB_Price.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Price.FormattingEnabled = True
        Me.CMB_Price.IS_NextFocus = True
        Me.CMB_Price.Items.AddRange(New Object() {"بدون مبلغ", "مبلغ تعریفی کالا", "آخرین فاکتور خرید", "آخرین فاکتور فروش", "مبلغ میانگین"})
        Me.CMB_Price.Location = New System.Drawing.Point(265, 259)
        Me.CMB_Price.Name = "CMB_Price"
        Me.CMB_Price.Size = New System.Drawing.Size(139, 37)
        Me.CMB_Price.TabIndex = 31
        Me.CMB_Price.Value = -1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(410, 263)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(148, 29)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "قیمت پیش فرض کالا:"
        '
        'CH_Mojodi
        '
        Me.CH_Mojodi.AutoSize = True
        Me.CH_Mojodi.IS_NextFocus = True
        Me.CH_Mojodi.Location = New System.Drawing.Point(35, 380)
        Me.CH_Mojodi.Name = "CH_Mojodi"
        Me.CH_Mojodi.Size = New System.Drawing.Size(170, 33)
        Me.CH_Mojodi.TabIndex = 33
        Me.CH_Mojodi.Text = "پذیرش موجودی منفی"
        Me.CH_Mojodi.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(195, 322)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(111, 29)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "سند حسابداری:"
        '
        'cmbNoe_Sanad
        '
        Me.cmbNoe_Sanad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNoe_Sanad.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe_Sanad.FormattingEnabled = True
        Me.cmbNoe_Sanad.IS_NextFocus = True
        Me.cmbNoe_Sanad.Items.AddRange(New Object() {"به صورت تجمیعی", "به تفکیک کالا"})
        Me.cmbNoe_Sanad.Location = New System.Drawing.Point(14, 318)
        Me.cmbNoe_Sanad.Name = "cmbNoe_Sanad"
        Me.cmbNoe_Sanad.Size = New System.Drawing.Size(175, 37)
        Me.cmbNoe_Sanad.TabIndex = 34
        Me.cmbNoe_Sanad.Value = -1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(536, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(111, 29)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "فاکتور اول دوره:"
        '
        'txtCodeK
        '
        Me.txtCodeK.IS_NextFocus = True
        Me.txtCodeK.IS_No_Clear = False
        Me.txtCodeK.IS_Number = ESH.Tools.Textbox.Noe_Text.Money
        Me.txtCodeK.IS_Validate = False
        Me.txtCodeK.Location = New System.Drawing.Point(462, 26)
        Me.txtCodeK.MaxLength = 5
        Me.txtCodeK.Name = "txtCodeK"
        Me.txtCodeK.Size = New System.Drawing.Size(68, 36)
        Me.txtCodeK.TabIndex = 17
        Me.txtCodeK.Value = 0L
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(325, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 29)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "فاکتور پایان دوره:"
        '
        'txtCodeF
        '
        Me.txtCodeF.IS_NextFocus = True
        Me.txtCodeF.IS_No_Clear = False
        Me.txtCodeF.IS_Number = ESH.Tools.Textbox.Noe_Text.Money
        Me.txtCodeF.IS_Validate = False
        Me.txtCodeF.Location = New System.Drawing.Point(251, 23)
        Me.txtCodeF.MaxLength = 5
        Me.txtCodeF.Name = "txtCodeF"
        Me.txtCodeF.Size = New System.Drawing.Size(68, 36)
        Me.txtCodeF.TabIndex = 19
        Me.txtCodeF.Value = 0L
        '
        'Frm_A_Setting
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(827, 687)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbNoe_Sanad)
        Me.Controls.Add(Me.CH_Mojodi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CMB_Price)
        Me.Controls.Add(Me.CH_Person)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbNoe)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_A_Setting"
        Me.Text = "تنظيمات قسمت انبارداري"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GRP.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents cmbNoe As ESH.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Sharh_A_Faktor_1 As ESH.Tools.Textbox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_Faktor_30 As ESH.Tools.Textbox
    Friend WithEvents Sharh_A_Faktor_11 As ESH.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_Faktor_12 As ESH.Tools.Textbox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Sharh_A_Faktor_21 As ESH.Tools.Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_Faktor_22 As ESH.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_K_Ebtal As ESH.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_F_Ebtal As ESH.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Hesab As Z_Hesab
    Friend WithEvents Z_S_Hesab2 As Z_Hesab
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl1 As Z_Sarfasl
    Friend WithEvents Z_Hesab1 As Z_Hesab
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl2 As Z_Sarfasl
    Friend WithEvents Z_Hesab2 As Z_Hesab
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl3 As Z_Sarfasl
    Friend WithEvents Z_Hesab3 As Z_Hesab
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl4 As Z_Sarfasl
    Friend WithEvents Z_Hesab4 As Z_Hesab
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl5 As Z_Sarfasl
    Friend WithEvents Z_Hesab5 As Z_Hesab
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As ESH.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As ESH.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbUser As ESH.Tools.ComboBox
    Friend WithEvents CH_Person As ESH.Tools.Checkbox
    Friend WithEvents CMB_Price As ESH.Tools.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CH_Mojodi As ESH.Tools.Checkbox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Sharh_A_Faktor_KH As ESH.Tools.Textbox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbNoe_Sanad As ESH.Tools.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtCodeF As ESH.Tools.Textbox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCodeK As ESH.Tools.Textbox
End Class
