<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_T_Kala
    Inherits RALVELIN.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Vahed As Z_Select
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As RALVELIN.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSN As RALVELIN.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtName_E As RALVELIN.Tools.Textbox
    Friend WithEvents Z_S_Hesab As Z_SH
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_S_Noe As Z_Select
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtHad As RALVELIN.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMax As RALVELIN.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMin As RALVELIN.Tools.Textbox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPrice_1 As RALVELIN.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Groh As RALVELIN.Tools.Z_Groh
    Friend WithEvents User_Info1 As User_Info
    Friend WithEvents txtPrice_3 As RALVELIN.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrice_2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txtName = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMatn = New RALVELIN.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSN = New RALVELIN.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtName_E = New RALVELIN.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Z_S_Vahed = New Z_Select()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Z_S_Groh = New RALVELIN.Tools.Z_Groh()
        Me.Z_S_Hesab = New Z_SH()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtPrice_1 = New RALVELIN.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Z_S_Noe = New Z_Select()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtHad = New RALVELIN.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMax = New RALVELIN.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMin = New RALVELIN.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.User_Info1 = New User_Info()
        Me.txtPrice_2 = New RALVELIN.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPrice_3 = New RALVELIN.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(350, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "عنوان كالا:"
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
        Me.CmdSave.Location = New System.Drawing.Point(525, 24)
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
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(8, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(124, 35)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "واحدهاي فرعي"
        Me.ToltHelp.SetToolTip(Me.Button1, "تعيين واحد فرعي كالا " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "مانند واحد مجموع و يا نوع بسته بندي")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_No_Clear = False
        Me.txtName.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtName.IS_Validate = False
        Me.txtName.Location = New System.Drawing.Point(8, 26)
        Me.txtName.MaxLength = 70
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(333, 36)
        Me.txtName.TabIndex = 1
        Me.txtName.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(572, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(59, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد كالا:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(430, 26)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(141, 36)
        Me.txtCode.TabIndex = 0
        Me.txtCode.Value = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 533)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(554, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 29)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "توضيحات:"
        '
        'txtMatn
        '
        Me.txtMatn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_No_Clear = False
        Me.txtMatn.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(8, 115)
        Me.txtMatn.MaxLength = 100
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(548, 36)
        Me.txtMatn.TabIndex = 4
        Me.txtMatn.Value = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(514, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(117, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "شماره باركد كالا:"
        '
        'txtSN
        '
        Me.txtSN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSN.IS_NextFocus = True
        Me.txtSN.IS_No_Clear = False
        Me.txtSN.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtSN.IS_Validate = False
        Me.txtSN.Location = New System.Drawing.Point(372, 70)
        Me.txtSN.MaxLength = 30
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(141, 36)
        Me.txtSN.TabIndex = 2
        Me.txtSN.Value = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(278, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "نام لاتين كالا:"
        '
        'txtName_E
        '
        Me.txtName_E.IS_NextFocus = True
        Me.txtName_E.IS_No_Clear = False
        Me.txtName_E.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtName_E.IS_Validate = False
        Me.txtName_E.Location = New System.Drawing.Point(8, 71)
        Me.txtName_E.MaxLength = 70
        Me.txtName_E.Name = "txtName_E"
        Me.txtName_E.Size = New System.Drawing.Size(265, 36)
        Me.txtName_E.TabIndex = 3
        Me.txtName_E.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtName)
        Me.GroupBox2.Controls.Add(Me.txtCode)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtSN)
        Me.GroupBox2.Controls.Add(Me.txtName_E)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtMatn)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(632, 168)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Z_S_Vahed)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 291)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(632, 69)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Z_S_Vahed
        '
        Me.Z_S_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Vahed.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Vahed.Location = New System.Drawing.Point(322, 23)
        Me.Z_S_Vahed.Name = "Z_S_Vahed"
        Me.Z_S_Vahed.Size = New System.Drawing.Size(311, 36)
        Me.Z_S_Vahed.TabIndex = 0
        Me.Z_S_Vahed.z_Caption = "واحد سنجش:"
        Me.Z_S_Vahed.z_Filde_Name = "A_Vahed"
        Me.Z_S_Vahed.z_Form_Name = "A_Vahed"
        Me.Z_S_Vahed.z_ID = ""
        Me.Z_S_Vahed.z_ID_Name = "Code_VH"
        Me.Z_S_Vahed.z_Name_Name = "Name_VH"
        Me.Z_S_Vahed.z_SQL_Filter = Nothing
        Me.Z_S_Vahed.z_SQL_Select = "Code_VH as 'كد' , Name_VH as 'عنوان'"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.Z_S_Groh)
        Me.GroupBox4.Controls.Add(Me.Z_S_Hesab)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 362)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(632, 69)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        '
        'Z_S_Groh
        '
        Me.Z_S_Groh.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Groh.Caption = "گروه:"
        Me.Z_S_Groh.Caption_Visible = True
        Me.Z_S_Groh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Groh.Get_Funtcion = Nothing
        Me.Z_S_Groh.ID = ""
        Me.Z_S_Groh.IS_NextFocus = True
        Me.Z_S_Groh.Location = New System.Drawing.Point(322, 23)
        Me.Z_S_Groh.Name = "Z_S_Groh"
        Me.Z_S_Groh.Noe_List = 0
        Me.Z_S_Groh.Size = New System.Drawing.Size(303, 37)
        Me.Z_S_Groh.TabIndex = 0
        Me.Z_S_Groh.Value = ""
        Me.Z_S_Groh.zCode_C_GH = "Code_A_GH"
        Me.Z_S_Groh.zName_Table = "A_Groh"
        '
        'Z_S_Hesab
        '
        Me.Z_S_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab.Location = New System.Drawing.Point(6, 24)
        Me.Z_S_Hesab.Name = "Z_S_Hesab"
        Me.Z_S_Hesab.Size = New System.Drawing.Size(304, 36)
        Me.Z_S_Hesab.TabIndex = 1
        Me.Z_S_Hesab.z_Caption = "طبقه حساب:"
        Me.Z_S_Hesab.z_Filde_Name = "A_T_Hesab"
        Me.Z_S_Hesab.z_ID = "0"
        Me.Z_S_Hesab.z_ID_Name = "Code_AT"
        Me.Z_S_Hesab.z_Name_Name = "Name_AT"
        Me.Z_S_Hesab.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Hesab
        Me.Z_S_Hesab.Z_NoeCode = 0
        Me.Z_S_Hesab.Z_SQL = Nothing
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txtPrice_3)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.txtPrice_2)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.txtPrice_1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Z_S_Noe)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 433)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(632, 106)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        '
        'txtPrice_1
        '
        Me.txtPrice_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrice_1.IS_NextFocus = True
        Me.txtPrice_1.IS_No_Clear = False
        Me.txtPrice_1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtPrice_1.IS_Validate = False
        Me.txtPrice_1.Location = New System.Drawing.Point(0, 24)
        Me.txtPrice_1.MaxLength = 8
        Me.txtPrice_1.Name = "txtPrice_1"
        Me.txtPrice_1.Size = New System.Drawing.Size(181, 36)
        Me.txtPrice_1.TabIndex = 1
        Me.txtPrice_1.Value = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(186, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(123, 29)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "مبلغ فروش جزئی:"
        '
        'Z_S_Noe
        '
        Me.Z_S_Noe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Noe.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Noe.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Noe.Location = New System.Drawing.Point(322, 23)
        Me.Z_S_Noe.Name = "Z_S_Noe"
        Me.Z_S_Noe.Size = New System.Drawing.Size(303, 36)
        Me.Z_S_Noe.TabIndex = 0
        Me.Z_S_Noe.z_Caption = "نوع كالا:"
        Me.Z_S_Noe.z_Filde_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe.z_Form_Name = "A_T_Kaka_Noe"
        Me.Z_S_Noe.z_ID = ""
        Me.Z_S_Noe.z_ID_Name = "Code_A_KNoe"
        Me.Z_S_Noe.z_Name_Name = "Name_A_KNoe"
        Me.Z_S_Noe.z_SQL_Filter = Nothing
        Me.Z_S_Noe.z_SQL_Select = "Code_A_KNoe as 'كد' , Name_A_KNoe as 'عنوان'"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.txtHad)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.txtMax)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.txtMin)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 220)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(632, 69)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        '
        'txtHad
        '
        Me.txtHad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHad.IS_NextFocus = True
        Me.txtHad.IS_No_Clear = False
        Me.txtHad.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtHad.IS_Validate = False
        Me.txtHad.Location = New System.Drawing.Point(8, 27)
        Me.txtHad.MaxLength = 5
        Me.txtHad.Name = "txtHad"
        Me.txtHad.Size = New System.Drawing.Size(93, 36)
        Me.txtHad.TabIndex = 2
        Me.txtHad.Value = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(107, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(112, 29)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "حد سفارش كالا:"
        '
        'txtMax
        '
        Me.txtMax.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMax.IS_NextFocus = True
        Me.txtMax.IS_No_Clear = False
        Me.txtMax.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtMax.IS_Validate = False
        Me.txtMax.Location = New System.Drawing.Point(218, 27)
        Me.txtMax.MaxLength = 8
        Me.txtMax.Name = "txtMax"
        Me.txtMax.Size = New System.Drawing.Size(81, 36)
        Me.txtMax.TabIndex = 1
        Me.txtMax.Value = ""
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(305, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(116, 29)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "حداكثر موجودي:"
        '
        'txtMin
        '
        Me.txtMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMin.IS_NextFocus = True
        Me.txtMin.IS_No_Clear = False
        Me.txtMin.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtMin.IS_Validate = False
        Me.txtMin.Location = New System.Drawing.Point(424, 27)
        Me.txtMin.MaxLength = 5
        Me.txtMin.Name = "txtMin"
        Me.txtMin.Size = New System.Drawing.Size(89, 36)
        Me.txtMin.TabIndex = 0
        Me.txtMin.Value = ""
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(514, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(112, 29)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "حداقل موجودي:"
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.Location = New System.Drawing.Point(460, -1)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(198, 23)
        Me.User_Info1.TabIndex = 26
        '
        'txtPrice_2
        '
        Me.txtPrice_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrice_2.IS_NextFocus = True
        Me.txtPrice_2.IS_No_Clear = False
        Me.txtPrice_2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtPrice_2.IS_Validate = False
        Me.txtPrice_2.Location = New System.Drawing.Point(322, 66)
        Me.txtPrice_2.MaxLength = 8
        Me.txtPrice_2.Name = "txtPrice_2"
        Me.txtPrice_2.Size = New System.Drawing.Size(162, 36)
        Me.txtPrice_2.TabIndex = 2
        Me.txtPrice_2.Value = ""
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(492, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(118, 29)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "مبلغ فروش ویژه:"
        '
        'txtPrice_3
        '
        Me.txtPrice_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPrice_3.IS_NextFocus = True
        Me.txtPrice_3.IS_No_Clear = False
        Me.txtPrice_3.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.txtPrice_3.IS_Validate = False
        Me.txtPrice_3.Location = New System.Drawing.Point(1, 65)
        Me.txtPrice_3.MaxLength = 8
        Me.txtPrice_3.Name = "txtPrice_3"
        Me.txtPrice_3.Size = New System.Drawing.Size(181, 36)
        Me.txtPrice_3.TabIndex = 3
        Me.txtPrice_3.Value = ""
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(187, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(114, 29)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "مبلغ فروش کلی:"
        '
        'Frm_A_T_Kala
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(658, 613)
        Me.Controls.Add(Me.User_Info1)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Name = "Frm_A_T_Kala"
        Me.Text = "معرفي كالاها"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
