<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_Hesab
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
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.TextBox2 = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Z_SH_Shobe = New Z_SH()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox3 = New RALVELIN.Tools.Textbox()
        Me.TextBox4 = New RALVELIN.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TBC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl1 = New Z_Sarfasl()
        Me.Z_Hesab1 = New Z_Hesab()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl2 = New Z_Sarfasl()
        Me.Z_Hesab2 = New Z_Hesab()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl6 = New Z_Sarfasl()
        Me.Z_Hesab6 = New Z_Hesab()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl3 = New Z_Sarfasl()
        Me.Z_Hesab3 = New Z_Hesab()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl7 = New Z_Sarfasl()
        Me.Z_Hesab7 = New Z_Hesab()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl4 = New Z_Sarfasl()
        Me.Z_Hesab4 = New Z_Hesab()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Z_Sarfasl5 = New Z_Sarfasl()
        Me.Z_Hesab5 = New Z_Hesab()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox6 = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox5 = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Z_Select1 = New Z_Select()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCart = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtShaba = New RALVELIN.Tools.Textbox()
        Me.CHB_BGN = New RALVELIN.Tools.Checkbox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TBC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(436, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "شماره حساب:"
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
        Me.CmdSave.Location = New System.Drawing.Point(679, 24)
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
        'TextBox2
        '
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(16, 45)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(414, 36)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(721, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(80, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد حساب:"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox1.IS_Validate = False
        Me.TextBox1.Location = New System.Drawing.Point(542, 45)
        Me.TextBox1.MaxLength = 7
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(172, 36)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Value = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 508)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(786, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(130, 24)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(515, 36)
        Me.Z_SH_Shobe.TabIndex = 50
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        Me.Z_SH_Shobe.Z_SQL_Anbar = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(252, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 29)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "شعبه:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(710, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "آدرس بانك:"
        '
        'TextBox3
        '
        Me.TextBox3.IS_NextFocus = True
        Me.TextBox3.IS_No_Clear = False
        Me.TextBox3.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox3.IS_Validate = False
        Me.TextBox3.Location = New System.Drawing.Point(16, 96)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(230, 36)
        Me.TextBox3.TabIndex = 3
        Me.TextBox3.Value = ""
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.IS_NextFocus = True
        Me.TextBox4.IS_No_Clear = False
        Me.TextBox4.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox4.IS_Validate = False
        Me.TextBox4.Location = New System.Drawing.Point(16, 146)
        Me.TextBox4.MaxLength = 100
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(690, 36)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TBC)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 318)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(786, 195)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ارتباط با حسابداري"
        '
        'TBC
        '
        Me.TBC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBC.Controls.Add(Me.TabPage1)
        Me.TBC.Controls.Add(Me.TabPage2)
        Me.TBC.Controls.Add(Me.TabPage6)
        Me.TBC.Controls.Add(Me.TabPage3)
        Me.TBC.Controls.Add(Me.TabPage7)
        Me.TBC.Controls.Add(Me.TabPage4)
        Me.TBC.Controls.Add(Me.TabPage5)
        Me.TBC.Location = New System.Drawing.Point(6, 35)
        Me.TBC.Name = "TBC"
        Me.TBC.RightToLeftLayout = True
        Me.TBC.SelectedIndex = 0
        Me.TBC.Size = New System.Drawing.Size(774, 149)
        Me.TBC.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Z_Sarfasl1)
        Me.TabPage1.Controls.Add(Me.Z_Hesab1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(766, 107)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "موجودي"
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl1.TabIndex = 1
        Me.Z_Sarfasl1.z_Caption = ""
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = ""
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Sarfasl2)
        Me.TabPage2.Controls.Add(Me.Z_Hesab2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(766, 107)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "اسناد پرداختني"
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl2.TabIndex = 1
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
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab2.TabIndex = 0
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = "كد حساب:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Z_Sarfasl6)
        Me.TabPage6.Controls.Add(Me.Z_Hesab6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 38)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(766, 107)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "پرداختی غیر تجاری"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Z_Sarfasl6
        '
        Me.Z_Sarfasl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl6.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl6.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl6.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl6.Name = "Z_Sarfasl6"
        Me.Z_Sarfasl6.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl6.TabIndex = 3
        Me.Z_Sarfasl6.z_Caption = "سرفصل:"
        Me.Z_Sarfasl6.z_ID = CType(0, Long)
        Me.Z_Sarfasl6.z_IsCode_H = True
        Me.Z_Sarfasl6.z_obj_Hesab = Me.Z_Hesab6
        '
        'Z_Hesab6
        '
        Me.Z_Hesab6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab6.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab6.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab6.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab6.Name = "Z_Hesab6"
        Me.Z_Hesab6.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab6.TabIndex = 2
        Me.Z_Hesab6.z_Auto_Complete = True
        Me.Z_Hesab6.z_Caption = "كد حساب:"
        Me.Z_Hesab6.z_ID = ""
        Me.Z_Hesab6.z_IS_EndSelect = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Z_Sarfasl3)
        Me.TabPage3.Controls.Add(Me.Z_Hesab3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(766, 107)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "اسناد دريافتني"
        '
        'Z_Sarfasl3
        '
        Me.Z_Sarfasl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl3.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl3.Name = "Z_Sarfasl3"
        Me.Z_Sarfasl3.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl3.TabIndex = 1
        Me.Z_Sarfasl3.z_Caption = "سرفصل:"
        Me.Z_Sarfasl3.z_ID = CType(0, Long)
        Me.Z_Sarfasl3.z_IsCode_H = True
        Me.Z_Sarfasl3.z_obj_Hesab = Me.Z_Hesab3
        '
        'Z_Hesab3
        '
        Me.Z_Hesab3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab3.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab3.Name = "Z_Hesab3"
        Me.Z_Hesab3.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab3.TabIndex = 0
        Me.Z_Hesab3.z_Auto_Complete = True
        Me.Z_Hesab3.z_Caption = "كد حساب:"
        Me.Z_Hesab3.z_ID = ""
        Me.Z_Hesab3.z_IS_EndSelect = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Z_Sarfasl7)
        Me.TabPage7.Controls.Add(Me.Z_Hesab7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 38)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(766, 107)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "دریافتنی غیر تجاری"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Z_Sarfasl7
        '
        Me.Z_Sarfasl7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl7.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl7.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl7.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl7.Name = "Z_Sarfasl7"
        Me.Z_Sarfasl7.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl7.TabIndex = 5
        Me.Z_Sarfasl7.z_Caption = "سرفصل:"
        Me.Z_Sarfasl7.z_ID = CType(0, Long)
        Me.Z_Sarfasl7.z_IsCode_H = True
        Me.Z_Sarfasl7.z_obj_Hesab = Me.Z_Hesab7
        '
        'Z_Hesab7
        '
        Me.Z_Hesab7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab7.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab7.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab7.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab7.Name = "Z_Hesab7"
        Me.Z_Hesab7.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab7.TabIndex = 4
        Me.Z_Hesab7.z_Auto_Complete = True
        Me.Z_Hesab7.z_Caption = "كد حساب:"
        Me.Z_Hesab7.z_ID = ""
        Me.Z_Hesab7.z_IS_EndSelect = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Z_Sarfasl4)
        Me.TabPage4.Controls.Add(Me.Z_Hesab4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(766, 107)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "اسناد انتظامي"
        '
        'Z_Sarfasl4
        '
        Me.Z_Sarfasl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl4.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl4.Name = "Z_Sarfasl4"
        Me.Z_Sarfasl4.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl4.TabIndex = 1
        Me.Z_Sarfasl4.z_Caption = "سرفصل:"
        Me.Z_Sarfasl4.z_ID = CType(0, Long)
        Me.Z_Sarfasl4.z_IsCode_H = True
        Me.Z_Sarfasl4.z_obj_Hesab = Me.Z_Hesab4
        '
        'Z_Hesab4
        '
        Me.Z_Hesab4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab4.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab4.Name = "Z_Hesab4"
        Me.Z_Hesab4.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab4.TabIndex = 0
        Me.Z_Hesab4.z_Auto_Complete = True
        Me.Z_Hesab4.z_Caption = "كد حساب:"
        Me.Z_Hesab4.z_ID = ""
        Me.Z_Hesab4.z_IS_EndSelect = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Z_Sarfasl5)
        Me.TabPage5.Controls.Add(Me.Z_Hesab5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(766, 107)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "هزینه کارمزد بانکی"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Z_Sarfasl5
        '
        Me.Z_Sarfasl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl5.Location = New System.Drawing.Point(424, 59)
        Me.Z_Sarfasl5.Name = "Z_Sarfasl5"
        Me.Z_Sarfasl5.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl5.TabIndex = 3
        Me.Z_Sarfasl5.z_Caption = "سرفصل:"
        Me.Z_Sarfasl5.z_ID = CType(0, Long)
        Me.Z_Sarfasl5.z_IsCode_H = True
        Me.Z_Sarfasl5.z_obj_Hesab = Me.Z_Hesab5
        '
        'Z_Hesab5
        '
        Me.Z_Hesab5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab5.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab5.Name = "Z_Hesab5"
        Me.Z_Hesab5.Size = New System.Drawing.Size(754, 41)
        Me.Z_Hesab5.TabIndex = 2
        Me.Z_Hesab5.z_Auto_Complete = True
        Me.Z_Hesab5.z_Caption = "كد حساب:"
        Me.Z_Hesab5.z_ID = ""
        Me.Z_Hesab5.z_IS_EndSelect = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox6)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 235)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(786, 77)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "اتصال به سامانه پيامك"
        '
        'TextBox6
        '
        Me.TextBox6.IS_NextFocus = True
        Me.TextBox6.IS_No_Clear = False
        Me.TextBox6.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox6.IS_Validate = False
        Me.TextBox6.Location = New System.Drawing.Point(10, 30)
        Me.TextBox6.MaxLength = 20
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(177, 36)
        Me.TextBox6.TabIndex = 1
        Me.TextBox6.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(193, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 29)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "متن ارسال:"
        '
        'TextBox5
        '
        Me.TextBox5.IS_NextFocus = True
        Me.TextBox5.IS_No_Clear = False
        Me.TextBox5.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.TextBox5.IS_Validate = False
        Me.TextBox5.Location = New System.Drawing.Point(434, 29)
        Me.TextBox5.MaxLength = 15
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(211, 36)
        Me.TextBox5.TabIndex = 0
        Me.TextBox5.Value = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(651, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 29)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "شماره پيامك بانك:"
        '
        'Z_Select1
        '
        Me.Z_Select1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Select1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Select1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Select1.Location = New System.Drawing.Point(326, 90)
        Me.Z_Select1.Name = "Z_Select1"
        Me.Z_Select1.Size = New System.Drawing.Size(475, 48)
        Me.Z_Select1.TabIndex = 2
        Me.Z_Select1.z_Caption = "نام بانك:"
        Me.Z_Select1.z_Filde_Name = "K_Bank"
        Me.Z_Select1.z_Form_Name = "K_Bank"
        Me.Z_Select1.z_ID = ""
        Me.Z_Select1.z_ID_Name = "Code_K_Bank"
        Me.Z_Select1.z_Name_Name = "Name_K_Bank"
        Me.Z_Select1.z_SQL_Filter = Nothing
        Me.Z_Select1.z_SQL_Select = "Code_K_Bank as 'كد' , Name_K_Bank as 'عنوان'"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(707, 197)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(93, 29)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "شماره کارت:"
        '
        'txtCart
        '
        Me.txtCart.IS_NextFocus = True
        Me.txtCart.IS_No_Clear = False
        Me.txtCart.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtCart.IS_Validate = False
        Me.txtCart.Location = New System.Drawing.Point(403, 193)
        Me.txtCart.MaxLength = 19
        Me.txtCart.Name = "txtCart"
        Me.txtCart.Size = New System.Drawing.Size(303, 36)
        Me.txtCart.TabIndex = 5
        Me.txtCart.Value = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(361, 198)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 29)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "شبا:"
        '
        'txtShaba
        '
        Me.txtShaba.IS_NextFocus = True
        Me.txtShaba.IS_No_Clear = False
        Me.txtShaba.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Number
        Me.txtShaba.IS_Validate = False
        Me.txtShaba.Location = New System.Drawing.Point(14, 194)
        Me.txtShaba.MaxLength = 30
        Me.txtShaba.Name = "txtShaba"
        Me.txtShaba.Size = New System.Drawing.Size(347, 36)
        Me.txtShaba.TabIndex = 6
        Me.txtShaba.Value = ""
        '
        'CHB_BGN
        '
        Me.CHB_BGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_BGN.AutoSize = True
        Me.CHB_BGN.BackColor = System.Drawing.Color.Transparent
        Me.CHB_BGN.IS_NextFocus = True
        Me.CHB_BGN.Location = New System.Drawing.Point(14, 12)
        Me.CHB_BGN.Name = "CHB_BGN"
        Me.CHB_BGN.Size = New System.Drawing.Size(60, 33)
        Me.CHB_BGN.TabIndex = 15
        Me.CHB_BGN.Text = "فعال"
        Me.CHB_BGN.UseVisualStyleBackColor = False
        '
        'Frm_K_Hesab
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(812, 588)
        Me.Controls.Add(Me.CHB_BGN)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtShaba)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtCart)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_Select1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Name = "Frm_K_Hesab"
        Me.Text = "تعريف حساب بانكي"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TBC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_Select1 As Z_Select
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As RALVELIN.Tools.Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TBC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl2 As Z_Sarfasl
    Friend WithEvents Z_Hesab2 As Z_Hesab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl3 As Z_Sarfasl
    Friend WithEvents Z_Hesab3 As Z_Hesab
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl4 As Z_Sarfasl
    Friend WithEvents Z_Hesab4 As Z_Hesab
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox6 As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl1 As Z_Sarfasl
    Friend WithEvents Z_Hesab1 As Z_Hesab
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl5 As Z_Sarfasl
    Friend WithEvents Z_Hesab5 As Z_Hesab
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl6 As Z_Sarfasl
    Friend WithEvents Z_Hesab6 As Z_Hesab
    Friend WithEvents Z_Sarfasl7 As Z_Sarfasl
    Friend WithEvents Z_Hesab7 As Z_Hesab
    Friend WithEvents Z_SH_Shobe As Z_SH
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCart As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtShaba As RALVELIN.Tools.Textbox
    Friend WithEvents CHB_BGN As RALVELIN.Tools.Checkbox
End Class
