<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_H_Sarfasl_New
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.TextBox2 = New ESH.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New ESH.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New ESH.Tools.Checkbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Price_Etebar = New ESH.Tools.Z_Price()
        Me.Textbox10_Bank = New ESH.Tools.Textbox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txt_Email = New ESH.Tools.Textbox()
        Me.txtMeli = New ESH.Tools.Textbox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtSabt = New ESH.Tools.Textbox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPost = New ESH.Tools.Textbox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEgh = New ESH.Tools.Textbox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Z_Select1 = New Sarresid.Z_Select()
        Me.Z_Select2 = New Sarresid.Z_Select()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_Manzel = New ESH.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_ADD = New ESH.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New ESH.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New ESH.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox7 = New ESH.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New ESH.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New ESH.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New ESH.Tools.Textbox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New ESH.Tools.ComboBox()
        Me.ComboBox1 = New ESH.Tools.ComboBox()
        Me.Z_SH_Shobe = New Sarresid.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(315, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام سرفصل:"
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
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(503, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 1
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين ك" & _
                "ليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.CmdExit.TabIndex = 2
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'TextBox2
        '
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(16, 43)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(293, 36)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Value = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(544, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(90, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد سرفصل:"
        '
        'TextBox1
        '
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.TextBox1.IS_Validate = True
        Me.TextBox1.Location = New System.Drawing.Point(412, 43)
        Me.TextBox1.MaxLength = 7
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(126, 36)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Value = 0L
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 666)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(609, 68)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(364, 26)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(135, 33)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "سرفصل اشخاص"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Price_Etebar)
        Me.GroupBox2.Controls.Add(Me.Textbox10_Bank)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txt_Email)
        Me.GroupBox2.Controls.Add(Me.txtMeli)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtSabt)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtPost)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtEgh)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Z_Select1)
        Me.GroupBox2.Controls.Add(Me.Z_Select2)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txt_Manzel)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txt_ADD)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBox9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TextBox8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 78)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 504)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مشخصات سرفصل اشخاص"
        '
        'Price_Etebar
        '
        Me.Price_Etebar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Etebar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Etebar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Etebar.IS_Focus_Format = True
        Me.Price_Etebar.IS_NextFocus = True
        Me.Price_Etebar.Location = New System.Drawing.Point(299, 465)
        Me.Price_Etebar.Name = "Price_Etebar"
        Me.Price_Etebar.Size = New System.Drawing.Size(184, 36)
        Me.Price_Etebar.TabIndex = 33
        Me.Price_Etebar.text = "0"
        Me.Price_Etebar.Value = 0.0R
        Me.Price_Etebar.z_Price = CType(0.0R, Double)
        Me.Price_Etebar.z_RedOnly = False
        '
        'Textbox10_Bank
        '
        Me.Textbox10_Bank.IS_NextFocus = True
        Me.Textbox10_Bank.IS_No_Clear = False
        Me.Textbox10_Bank.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.Textbox10_Bank.IS_Validate = False
        Me.Textbox10_Bank.Location = New System.Drawing.Point(12, 465)
        Me.Textbox10_Bank.MaxLength = 50
        Me.Textbox10_Bank.Name = "Textbox10_Bank"
        Me.Textbox10_Bank.Size = New System.Drawing.Size(207, 36)
        Me.Textbox10_Bank.TabIndex = 17
        Me.Textbox10_Bank.Value = ""
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(230, 469)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 29)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "نام بانک:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(524, 469)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 29)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "مبلغ اعتبار:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(488, 293)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(113, 29)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "آدرس Email:"
        '
        'txt_Email
        '
        Me.txt_Email.IS_NextFocus = True
        Me.txt_Email.IS_No_Clear = False
        Me.txt_Email.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txt_Email.IS_Validate = False
        Me.txt_Email.Location = New System.Drawing.Point(12, 289)
        Me.txt_Email.MaxLength = 150
        Me.txt_Email.Name = "txt_Email"
        Me.txt_Email.Size = New System.Drawing.Size(471, 36)
        Me.txt_Email.TabIndex = 9
        Me.txt_Email.Value = ""
        '
        'txtMeli
        '
        Me.txtMeli.IS_NextFocus = True
        Me.txtMeli.IS_No_Clear = False
        Me.txtMeli.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtMeli.IS_Validate = False
        Me.txtMeli.Location = New System.Drawing.Point(12, 375)
        Me.txtMeli.MaxLength = 15
        Me.txtMeli.Name = "txtMeli"
        Me.txtMeli.Size = New System.Drawing.Size(207, 36)
        Me.txtMeli.TabIndex = 13
        Me.txtMeli.Value = ""
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(235, 379)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(62, 29)
        Me.Label14.TabIndex = 24
        Me.Label14.Text = "کد ملی:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSabt
        '
        Me.txtSabt.IS_NextFocus = True
        Me.txtSabt.IS_No_Clear = False
        Me.txtSabt.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtSabt.IS_Validate = False
        Me.txtSabt.Location = New System.Drawing.Point(299, 375)
        Me.txtSabt.MaxLength = 10
        Me.txtSabt.Name = "txtSabt"
        Me.txtSabt.Size = New System.Drawing.Size(185, 36)
        Me.txtSabt.TabIndex = 12
        Me.txtSabt.Value = ""
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(516, 379)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 29)
        Me.Label15.TabIndex = 22
        Me.Label15.Text = "شماره ثبت:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPost
        '
        Me.txtPost.IS_NextFocus = True
        Me.txtPost.IS_No_Clear = False
        Me.txtPost.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtPost.IS_Validate = False
        Me.txtPost.Location = New System.Drawing.Point(12, 333)
        Me.txtPost.MaxLength = 10
        Me.txtPost.Name = "txtPost"
        Me.txtPost.Size = New System.Drawing.Size(207, 36)
        Me.txtPost.TabIndex = 11
        Me.txtPost.Value = ""
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(225, 337)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 29)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "کد پستی:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEgh
        '
        Me.txtEgh.IS_NextFocus = True
        Me.txtEgh.IS_No_Clear = False
        Me.txtEgh.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txtEgh.IS_Validate = False
        Me.txtEgh.Location = New System.Drawing.Point(299, 333)
        Me.txtEgh.MaxLength = 20
        Me.txtEgh.Name = "txtEgh"
        Me.txtEgh.Size = New System.Drawing.Size(185, 36)
        Me.txtEgh.TabIndex = 10
        Me.txtEgh.Value = ""
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(490, 337)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 29)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "شماره اقتصادی:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Select1
        '
        Me.Z_Select1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Select1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Select1.Location = New System.Drawing.Point(299, 411)
        Me.Z_Select1.Name = "Z_Select1"
        Me.Z_Select1.Size = New System.Drawing.Size(296, 54)
        Me.Z_Select1.TabIndex = 14
        Me.Z_Select1.z_Caption = "گروه:"
        Me.Z_Select1.z_Filde_Name = "H_Sarfasl_Groh"
        Me.Z_Select1.z_Form_Name = "H_Sarfasl_Groh"
        Me.Z_Select1.z_ID = ""
        Me.Z_Select1.z_ID_Name = "ID_H_SFG"
        Me.Z_Select1.z_Name_Name = "Name_H_SFG"
        Me.Z_Select1.z_SQL_Filter = Nothing
        Me.Z_Select1.z_SQL_Select = "ID_H_SFG as 'كد گروه' , Name_H_SFG as 'نام گروه'"
        '
        'Z_Select2
        '
        Me.Z_Select2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Select2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Select2.Location = New System.Drawing.Point(12, 414)
        Me.Z_Select2.Name = "Z_Select2"
        Me.Z_Select2.Size = New System.Drawing.Size(283, 48)
        Me.Z_Select2.TabIndex = 15
        Me.Z_Select2.z_Caption = "رسته:"
        Me.Z_Select2.z_Filde_Name = "H_Sarfasl_Raste"
        Me.Z_Select2.z_Form_Name = "H_Sarfasl_Raste"
        Me.Z_Select2.z_ID = ""
        Me.Z_Select2.z_ID_Name = "ID_H_SFR"
        Me.Z_Select2.z_Name_Name = "Name_H_SFR"
        Me.Z_Select2.z_SQL_Filter = Nothing
        Me.Z_Select2.z_SQL_Select = "ID_H_SFR as 'كد رسته',Name_H_SFR as 'نام رسته'"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(509, 251)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(92, 29)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "آدرس منزل:"
        '
        'txt_Manzel
        '
        Me.txt_Manzel.IS_NextFocus = True
        Me.txt_Manzel.IS_No_Clear = False
        Me.txt_Manzel.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txt_Manzel.IS_Validate = False
        Me.txt_Manzel.Location = New System.Drawing.Point(12, 247)
        Me.txt_Manzel.MaxLength = 150
        Me.txt_Manzel.Name = "txt_Manzel"
        Me.txt_Manzel.Size = New System.Drawing.Size(471, 36)
        Me.txt_Manzel.TabIndex = 8
        Me.txt_Manzel.Value = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(489, 209)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 29)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "آدرس محل كار:"
        '
        'txt_ADD
        '
        Me.txt_ADD.IS_NextFocus = True
        Me.txt_ADD.IS_No_Clear = False
        Me.txt_ADD.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.txt_ADD.IS_Validate = False
        Me.txt_ADD.Location = New System.Drawing.Point(12, 205)
        Me.txt_ADD.MaxLength = 150
        Me.txt_ADD.Name = "txt_ADD"
        Me.txt_ADD.Size = New System.Drawing.Size(471, 36)
        Me.txt_ADD.TabIndex = 7
        Me.txt_ADD.Value = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(202, 167)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 29)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "همراه:"
        '
        'TextBox9
        '
        Me.TextBox9.IS_NextFocus = True
        Me.TextBox9.IS_No_Clear = False
        Me.TextBox9.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.TextBox9.IS_Validate = False
        Me.TextBox9.Location = New System.Drawing.Point(12, 163)
        Me.TextBox9.MaxLength = 11
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(174, 36)
        Me.TextBox9.TabIndex = 6
        Me.TextBox9.Value = 0L
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(546, 167)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 29)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "فاكس:"
        '
        'TextBox8
        '
        Me.TextBox8.IS_NextFocus = True
        Me.TextBox8.IS_No_Clear = False
        Me.TextBox8.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.TextBox8.IS_Validate = False
        Me.TextBox8.Location = New System.Drawing.Point(368, 163)
        Me.TextBox8.MaxLength = 11
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(174, 36)
        Me.TextBox8.TabIndex = 5
        Me.TextBox8.Value = 0L
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(202, 125)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 29)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "تلفن:"
        '
        'TextBox7
        '
        Me.TextBox7.IS_NextFocus = True
        Me.TextBox7.IS_No_Clear = False
        Me.TextBox7.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.TextBox7.IS_Validate = False
        Me.TextBox7.Location = New System.Drawing.Point(12, 121)
        Me.TextBox7.MaxLength = 11
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(174, 36)
        Me.TextBox7.TabIndex = 4
        Me.TextBox7.Value = 0L
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(556, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "تلفن:"
        '
        'TextBox6
        '
        Me.TextBox6.IS_NextFocus = True
        Me.TextBox6.IS_No_Clear = False
        Me.TextBox6.IS_Number = ESH.Tools.Textbox.Noe_Text.Int
        Me.TextBox6.IS_Validate = False
        Me.TextBox6.Location = New System.Drawing.Point(368, 121)
        Me.TextBox6.MaxLength = 11
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(174, 36)
        Me.TextBox6.TabIndex = 3
        Me.TextBox6.Value = 0L
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(447, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(154, 29)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "عنوان شركت/موسسه:"
        '
        'TextBox5
        '
        Me.TextBox5.IS_NextFocus = True
        Me.TextBox5.IS_No_Clear = False
        Me.TextBox5.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TextBox5.IS_Validate = False
        Me.TextBox5.Location = New System.Drawing.Point(12, 79)
        Me.TextBox5.MaxLength = 50
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(422, 36)
        Me.TextBox5.TabIndex = 2
        Me.TextBox5.Value = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(269, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "نام خانوادگي:"
        '
        'TextBox4
        '
        Me.TextBox4.IS_NextFocus = True
        Me.TextBox4.IS_No_Clear = False
        Me.TextBox4.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TextBox4.IS_Validate = False
        Me.TextBox4.Location = New System.Drawing.Point(12, 37)
        Me.TextBox4.MaxLength = 50
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(251, 36)
        Me.TextBox4.TabIndex = 1
        Me.TextBox4.Value = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(567, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(34, 29)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "نام:"
        '
        'TextBox3
        '
        Me.TextBox3.IS_NextFocus = True
        Me.TextBox3.IS_No_Clear = False
        Me.TextBox3.IS_Number = ESH.Tools.Textbox.Noe_Text.Str
        Me.TextBox3.IS_Validate = False
        Me.TextBox3.Location = New System.Drawing.Point(368, 37)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(174, 36)
        Me.TextBox3.TabIndex = 0
        Me.TextBox3.Value = ""
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(491, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(113, 29)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "عنوان ابتدای نام:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 588)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(609, 78)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "تنظیمات پیامک"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(210, 30)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 29)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "نوع عملیات:"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IS_NextFocus = True
        Me.ComboBox2.Items.AddRange(New Object() {"هیچ کدام", "قابلیت ارسال و دریافت", "قابلیت ارسال", "قابلیت دریافت"})
        Me.ComboBox2.Location = New System.Drawing.Point(6, 26)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(198, 37)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Value = -1
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IS_NextFocus = True
        Me.ComboBox1.Items.AddRange(New Object() {"جناب آقای", "سرکار خانم", "مدیریت محترم"})
        Me.ComboBox1.Location = New System.Drawing.Point(301, 26)
        Me.ComboBox1.MaxLength = 30
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(187, 37)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Value = ""
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(112, 24)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(246, 36)
        Me.Z_SH_Shobe.TabIndex = 54
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_H_Sarfasl_New
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(640, 741)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "Frm_H_Sarfasl_New"
        Me.Text = "تعريف سرفصل حسابداري"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As ESH.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As ESH.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As ESH.Tools.Checkbox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As ESH.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As ESH.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_Manzel As ESH.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_ADD As ESH.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As ESH.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As ESH.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As ESH.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As ESH.Tools.Textbox
    Friend WithEvents Z_Select1 As Z_Select
    Friend WithEvents Z_Select2 As Z_Select
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As ESH.Tools.ComboBox
    Friend WithEvents ComboBox1 As ESH.Tools.ComboBox
    Friend WithEvents txtMeli As ESH.Tools.Textbox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtSabt As ESH.Tools.Textbox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPost As ESH.Tools.Textbox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEgh As ESH.Tools.Textbox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txt_Email As ESH.Tools.Textbox
    Friend WithEvents Textbox10_Bank As ESH.Tools.Textbox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Price_Etebar As ESH.Tools.Z_Price
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
