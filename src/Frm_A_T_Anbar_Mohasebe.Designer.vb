<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_T_Anbar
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
        Me.components = New System.ComponentModel.Container
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.txtName = New ESH.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New ESH.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMatn = New ESH.Tools.Textbox
        Me.Z_Select1 = New Sarresid.Z_Select
        Me.cmbNoe = New ESH.Tools.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Z_SH_Shobe = New Sarresid.Z_SH
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(368, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام انبار:"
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
        'txtName
        '
        Me.txtName.IS_NextFocus = True
        Me.txtName.IS_No_Clear = False
        Me.txtName.IS_Number = ESH.Tools.Textbox.Noe_Text.Logic_All
        Me.txtName.IS_Validate = False
        Me.txtName.Location = New System.Drawing.Point(16, 45)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(346, 36)
        Me.txtName.TabIndex = 3
        Me.txtName.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(582, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(62, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد انبار:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Logic_All
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(435, 45)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(141, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 241)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 68)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(570, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "توضيحات:"
        '
        'txtMatn
        '
        Me.txtMatn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMatn.IS_NextFocus = True
        Me.txtMatn.IS_No_Clear = False
        Me.txtMatn.IS_Number = ESH.Tools.Textbox.Noe_Text.Logic_All
        Me.txtMatn.IS_Validate = False
        Me.txtMatn.Location = New System.Drawing.Point(16, 174)
        Me.txtMatn.MaxLength = 100
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(548, 36)
        Me.txtMatn.TabIndex = 8
        Me.txtMatn.Value = ""
        '
        'Z_Select1
        '
        Me.Z_Select1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Select1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Select1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Select1.Location = New System.Drawing.Point(304, 103)
        Me.Z_Select1.Name = "Z_Select1"
        Me.Z_Select1.Size = New System.Drawing.Size(342, 48)
        Me.Z_Select1.TabIndex = 4
        Me.Z_Select1.z_Caption = "مسئول انبار:"
        Me.Z_Select1.z_Filde_Name = "A_Masol"
        Me.Z_Select1.z_Form_Name = "A_Masol"
        Me.Z_Select1.z_ID = ""
        Me.Z_Select1.z_ID_Name = "Code_A_Masol"
        Me.Z_Select1.z_Name_Name = "Name_A_Masol"
        Me.Z_Select1.z_SQL_Filter = Nothing
        Me.Z_Select1.z_SQL_Select = "Code_A_Masol as 'كد' , Name_A_Masol as 'عنوان'"
        '
        'cmbNoe
        '
        Me.cmbNoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe.FormattingEnabled = True
        Me.cmbNoe.IS_NextFocus = True
        Me.cmbNoe.Items.AddRange(New Object() {"انبار فروش", "انبار مواد اوليه", "انبار در جريان ساخت", "انبار كالاي ساخته شده", "انبار كالاي اماني", "ساير"})
        Me.cmbNoe.Location = New System.Drawing.Point(16, 109)
        Me.cmbNoe.Name = "cmbNoe"
        Me.cmbNoe.Size = New System.Drawing.Size(200, 37)
        Me.cmbNoe.TabIndex = 12
        Me.cmbNoe.Value = -1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(222, 113)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 29)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "نوع انبار:"
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(155, 24)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(341, 36)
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
        'Frm_A_T_Anbar
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(658, 321)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbNoe)
        Me.Controls.Add(Me.Z_Select1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.Label4)
        Me.Name = "Frm_A_T_Anbar"
        Me.Text = "تعريف انبار"
        Me.GroupBox1.ResumeLayout(False)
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
    Friend WithEvents Z_Select1 As Sarresid.Z_Select
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As ESH.Tools.Textbox
    Friend WithEvents cmbNoe As ESH.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
