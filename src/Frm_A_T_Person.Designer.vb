<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_T_Person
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
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.txtName = New ESH.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_Hesab1 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
        Me.Z_Hesab2 = New Sarresid.Z_Hesab()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl()
        Me.CheckBox1 = New ESH.Tools.Checkbox()
        Me.CheckBox2 = New ESH.Tools.Checkbox()
        Me.User_Info1 = New Sarresid.User_Info()
        Me.Z_SH_Shobe = New Sarresid.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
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
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(400, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "عنوان:"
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
        Me.CmdSave.Location = New System.Drawing.Point(565, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_No_Clear = False
        Me.txtName.IS_Number = ESH.Tools.Textbox.Noe_Text.All
        Me.txtName.IS_Validate = False
        Me.txtName.Location = New System.Drawing.Point(13, 45)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(381, 36)
        Me.txtName.TabIndex = 3
        Me.txtName.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(616, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(35, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "کد:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.All
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(503, 45)
        Me.txtCode.MaxLength = 4
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(108, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 411)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Z_Hesab1)
        Me.GroupBox2.Controls.Add(Me.Z_Sarfasl1)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Location = New System.Drawing.Point(12, 117)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 129)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ارتباط با حسابداري / فکتور خرید"
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Enabled = False
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(16, 35)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(640, 36)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Enabled = False
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(16, 82)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(640, 36)
        Me.Z_Sarfasl1.TabIndex = 1
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = 0L
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab2
        '
        Me.Z_Hesab2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab2.Enabled = False
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(16, 32)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(640, 36)
        Me.Z_Hesab2.TabIndex = 0
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = "كد حساب:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Z_Hesab2)
        Me.GroupBox3.Controls.Add(Me.Z_Sarfasl2)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(12, 284)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 129)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ارتباط با حسابداری / فاکتور فروش"
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Enabled = False
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(16, 79)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(640, 36)
        Me.Z_Sarfasl2.TabIndex = 1
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.Z_Sarfasl2.z_ID = 0L
        Me.Z_Sarfasl2.z_IsCode_H = True
        Me.Z_Sarfasl2.z_obj_Hesab = Me.Z_Hesab2
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(513, 90)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(171, 33)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "نمایش در فاکتور خرید"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.IS_NextFocus = True
        Me.CheckBox2.Location = New System.Drawing.Point(505, 253)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(179, 33)
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Text = "نمایش در فاکتور فروش"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'User_Info1
        '
        Me.User_Info1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.User_Info1.Location = New System.Drawing.Point(499, 1)
        Me.User_Info1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.User_Info1.Name = "User_Info1"
        Me.User_Info1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.User_Info1.Size = New System.Drawing.Size(198, 23)
        Me.User_Info1.TabIndex = 27
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(153, 23)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(317, 36)
        Me.Z_SH_Shobe.TabIndex = 55
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        '
        'Frm_A_T_Person
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(698, 491)
        Me.Controls.Add(Me.User_Info1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "Frm_A_T_Person"
        Me.Text = "تعریف اشخاص مرتبط با انبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As ESH.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_Sarfasl1 As Z_Sarfasl
    Friend WithEvents Z_Hesab1 As Z_Hesab
    Friend WithEvents Z_Sarfasl2 As Z_Sarfasl
    Friend WithEvents Z_Hesab2 As Z_Hesab
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As ESH.Tools.Checkbox
    Friend WithEvents CheckBox2 As ESH.Tools.Checkbox
    Friend WithEvents User_Info1 As Sarresid.User_Info
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
