<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ST_User
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.TextBox1 = New ESH.Tools.Textbox()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox2 = New ESH.Tools.Textbox()
        Me.PicBox = New System.Windows.Forms.PictureBox()
        Me.cmbUser = New ESH.Tools.ComboBox()
        Me.txtPass = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPass2 = New ESH.Tools.Textbox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TP_Hesab = New System.Windows.Forms.TabPage()
        Me.TP_Khazane = New System.Windows.Forms.TabPage()
        Me.TP_Anbar = New System.Windows.Forms.TabPage()
        Me.TP_Modir = New System.Windows.Forms.TabPage()
        Me.TP_User = New System.Windows.Forms.TabPage()
        Me.Z_SH_Shobe = New Z_SH()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(653, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 29)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "كد كاربر:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(487, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 29)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "نام كاربر:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(218, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 29)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "سطح كاربر:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(133, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 29)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "تصوير كاربر:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 617)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(712, 73)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(598, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 4
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(9, 25)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 5
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & "" & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = ESH.Tools.Textbox.Noe_Text.en
        Me.TextBox1.IS_Validate = False
        Me.TextBox1.Location = New System.Drawing.Point(563, 49)
        Me.TextBox1.MaxLength = 3
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(84, 36)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Value = ""
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'TextBox2
        '
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = ESH.Tools.Textbox.Noe_Text.en
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(312, 49)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(169, 36)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Value = ""
        '
        'PicBox
        '
        Me.PicBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicBox.Location = New System.Drawing.Point(12, 105)
        Me.PicBox.Name = "PicBox"
        Me.PicBox.Size = New System.Drawing.Size(109, 116)
        Me.PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicBox.TabIndex = 42
        Me.PicBox.TabStop = False
        '
        'cmbUser
        '
        Me.cmbUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUser.FormattingEnabled = True
        Me.cmbUser.IS_NextFocus = True
        Me.cmbUser.Location = New System.Drawing.Point(12, 49)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(200, 37)
        Me.cmbUser.TabIndex = 43
        Me.cmbUser.Value = -1
        '
        'txtPass
        '
        Me.txtPass.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPass.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtPass.IS_NextFocus = True
        Me.txtPass.IS_No_Clear = False
        Me.txtPass.IS_Number = ESH.Tools.Textbox.Noe_Text.en
        Me.txtPass.IS_Validate = False
        Me.txtPass.Location = New System.Drawing.Point(497, 106)
        Me.txtPass.MaxLength = 50
        Me.txtPass.Name = "txtPass"
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass.Size = New System.Drawing.Size(145, 27)
        Me.txtPass.TabIndex = 44
        Me.txtPass.Value = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(648, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 29)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "كلمه عبور:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(381, 105)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 29)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "تكرار كلمه عبور:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPass2
        '
        Me.txtPass2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPass2.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.txtPass2.IS_NextFocus = True
        Me.txtPass2.IS_No_Clear = False
        Me.txtPass2.IS_Number = ESH.Tools.Textbox.Noe_Text.en
        Me.txtPass2.IS_Validate = False
        Me.txtPass2.Location = New System.Drawing.Point(230, 106)
        Me.txtPass2.MaxLength = 50
        Me.txtPass2.Name = "txtPass2"
        Me.txtPass2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPass2.Size = New System.Drawing.Size(145, 27)
        Me.txtPass2.TabIndex = 46
        Me.txtPass2.Value = ""
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TP_Hesab)
        Me.TabControl1.Controls.Add(Me.TP_Khazane)
        Me.TabControl1.Controls.Add(Me.TP_Anbar)
        Me.TabControl1.Controls.Add(Me.TP_Modir)
        Me.TabControl1.Controls.Add(Me.TP_User)
        Me.TabControl1.Location = New System.Drawing.Point(12, 227)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(712, 398)
        Me.TabControl1.TabIndex = 48
        '
        'TP_Hesab
        '
        Me.TP_Hesab.Location = New System.Drawing.Point(4, 38)
        Me.TP_Hesab.Name = "TP_Hesab"
        Me.TP_Hesab.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Hesab.Size = New System.Drawing.Size(704, 356)
        Me.TP_Hesab.TabIndex = 2
        Me.TP_Hesab.Text = "حسابداري"
        Me.TP_Hesab.UseVisualStyleBackColor = True
        '
        'TP_Khazane
        '
        Me.TP_Khazane.Location = New System.Drawing.Point(4, 38)
        Me.TP_Khazane.Name = "TP_Khazane"
        Me.TP_Khazane.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Khazane.Size = New System.Drawing.Size(704, 356)
        Me.TP_Khazane.TabIndex = 1
        Me.TP_Khazane.Text = "خرانه داري"
        Me.TP_Khazane.UseVisualStyleBackColor = True
        '
        'TP_Anbar
        '
        Me.TP_Anbar.Location = New System.Drawing.Point(4, 38)
        Me.TP_Anbar.Name = "TP_Anbar"
        Me.TP_Anbar.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Anbar.Size = New System.Drawing.Size(704, 356)
        Me.TP_Anbar.TabIndex = 0
        Me.TP_Anbar.Text = "انبارداري"
        Me.TP_Anbar.UseVisualStyleBackColor = True
        '
        'TP_Modir
        '
        Me.TP_Modir.Location = New System.Drawing.Point(4, 38)
        Me.TP_Modir.Name = "TP_Modir"
        Me.TP_Modir.Padding = New System.Windows.Forms.Padding(3)
        Me.TP_Modir.Size = New System.Drawing.Size(704, 356)
        Me.TP_Modir.TabIndex = 3
        Me.TP_Modir.Text = "مديريت"
        Me.TP_Modir.UseVisualStyleBackColor = True
        '
        'TP_User
        '
        Me.TP_User.Location = New System.Drawing.Point(4, 38)
        Me.TP_User.Name = "TP_User"
        Me.TP_User.Size = New System.Drawing.Size(704, 356)
        Me.TP_User.TabIndex = 4
        Me.TP_User.Text = "اختيارات"
        Me.TP_User.UseVisualStyleBackColor = True
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(133, 150)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(586, 33)
        Me.Z_SH_Shobe.TabIndex = 49
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_ST_User
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(736, 702)
        Me.Controls.Add(Me.Z_SH_Shobe)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPass2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.PicBox)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_ST_User"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف كاربران"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As ESH.Tools.Textbox
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox2 As ESH.Tools.Textbox
    Friend WithEvents PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents cmbUser As ESH.Tools.ComboBox
    Friend WithEvents txtPass As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPass2 As ESH.Tools.Textbox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TP_Anbar As System.Windows.Forms.TabPage
    Friend WithEvents TP_Khazane As System.Windows.Forms.TabPage
    Friend WithEvents TP_Hesab As System.Windows.Forms.TabPage
    Friend WithEvents TP_Modir As System.Windows.Forms.TabPage
    Friend WithEvents TP_User As System.Windows.Forms.TabPage
    Friend WithEvents Z_SH_Shobe As Z_SH
End Class
