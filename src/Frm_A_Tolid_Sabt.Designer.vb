<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Tolid_Sabt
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtNUM = New RALVELIN.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblVahed = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_S_Anbar = New Sarresid.Z_SH()
        Me.Z_S_Kala = New Sarresid.Z_SH()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtNUM2 = New RALVELIN.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVahed2 = New System.Windows.Forms.Label()
        Me.Z_S_Kala2 = New Sarresid.Z_SH()
        Me.Z_S_Anbar2 = New Sarresid.Z_SH()
        Me.lbl_Price = New System.Windows.Forms.Label()
        Me.Price_Vahed = New RALVELIN.Tools.Z_Price()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(649, 24)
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
        'lbl
        '
        Me.lbl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl.AutoSize = True
        Me.lbl.BackColor = System.Drawing.Color.Transparent
        Me.lbl.Location = New System.Drawing.Point(689, 86)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl.Size = New System.Drawing.Size(52, 29)
        Me.lbl.TabIndex = 2
        Me.lbl.Text = "مقدار:"
        '
        'txtNUM
        '
        Me.txtNUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM.Location = New System.Drawing.Point(575, 82)
        Me.txtNUM.MaxLength = 6
        Me.txtNUM.Name = "txtNUM"
        Me.txtNUM.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 319)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed.Location = New System.Drawing.Point(505, 86)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed.TabIndex = 4
        Me.lblVahed.Text = "كيلوگرم"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lbl_Price)
        Me.GroupBox2.Controls.Add(Me.Price_Vahed)
        Me.GroupBox2.Controls.Add(Me.Z_S_Anbar)
        Me.GroupBox2.Controls.Add(Me.Z_S_Kala)
        Me.GroupBox2.Controls.Add(Me.txtNUM)
        Me.GroupBox2.Controls.Add(Me.lbl)
        Me.GroupBox2.Controls.Add(Me.lblVahed)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 130)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "مواد اولیه"
        '
        'Z_S_Anbar
        '
        Me.Z_S_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar.Location = New System.Drawing.Point(382, 30)
        Me.Z_S_Anbar.Name = "Z_S_Anbar"
        Me.Z_S_Anbar.Size = New System.Drawing.Size(368, 36)
        Me.Z_S_Anbar.TabIndex = 0
        Me.Z_S_Anbar.z_Caption = "انبار كالا:"
        Me.Z_S_Anbar.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar.z_ID = "0"
        Me.Z_S_Anbar.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar.Z_NoeCode = 0
        Me.Z_S_Anbar.Z_SQL = Nothing
        '
        'Z_S_Kala
        '
        Me.Z_S_Kala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala.Location = New System.Drawing.Point(7, 29)
        Me.Z_S_Kala.Name = "Z_S_Kala"
        Me.Z_S_Kala.Size = New System.Drawing.Size(369, 37)
        Me.Z_S_Kala.TabIndex = 1
        Me.Z_S_Kala.z_Caption = "كالا:"
        Me.Z_S_Kala.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala.z_ID = "0"
        Me.Z_S_Kala.z_ID_Name = "Code_K"
        Me.Z_S_Kala.z_Name_Name = "Name_K"
        Me.Z_S_Kala.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala.Z_NoeCode = 0
        Me.Z_S_Kala.Z_SQL = Nothing
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtNUM2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lblVahed2)
        Me.GroupBox3.Controls.Add(Me.Z_S_Kala2)
        Me.GroupBox3.Controls.Add(Me.Z_S_Anbar2)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 130)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ضایعات مواد اولیه"
        '
        'txtNUM2
        '
        Me.txtNUM2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM2.Location = New System.Drawing.Point(575, 80)
        Me.txtNUM2.MaxLength = 6
        Me.txtNUM2.Name = "txtNUM2"
        Me.txtNUM2.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(689, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(52, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "مقدار:"
        '
        'lblVahed2
        '
        Me.lblVahed2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed2.AutoSize = True
        Me.lblVahed2.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed2.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed2.Location = New System.Drawing.Point(505, 84)
        Me.lblVahed2.Name = "lblVahed2"
        Me.lblVahed2.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed2.TabIndex = 4
        Me.lblVahed2.Text = "كيلوگرم"
        '
        'Z_S_Kala2
        '
        Me.Z_S_Kala2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Kala2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala2.Location = New System.Drawing.Point(7, 30)
        Me.Z_S_Kala2.Name = "Z_S_Kala2"
        Me.Z_S_Kala2.Size = New System.Drawing.Size(369, 37)
        Me.Z_S_Kala2.TabIndex = 1
        Me.Z_S_Kala2.z_Caption = "كالا:"
        Me.Z_S_Kala2.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala2.z_ID = "0"
        Me.Z_S_Kala2.z_ID_Name = "Code_K"
        Me.Z_S_Kala2.z_Name_Name = "Name_K"
        Me.Z_S_Kala2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala2.Z_NoeCode = 0
        Me.Z_S_Kala2.Z_SQL = Nothing
        '
        'Z_S_Anbar2
        '
        Me.Z_S_Anbar2.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar2.Location = New System.Drawing.Point(382, 30)
        Me.Z_S_Anbar2.Name = "Z_S_Anbar2"
        Me.Z_S_Anbar2.Size = New System.Drawing.Size(362, 36)
        Me.Z_S_Anbar2.TabIndex = 0
        Me.Z_S_Anbar2.z_Caption = "انبار كالا:"
        Me.Z_S_Anbar2.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar2.z_ID = "0"
        Me.Z_S_Anbar2.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar2.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar2.Z_NoeCode = 0
        Me.Z_S_Anbar2.Z_SQL = Nothing
        '
        'lbl_Price
        '
        Me.lbl_Price.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Price.AutoSize = True
        Me.lbl_Price.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Price.Location = New System.Drawing.Point(391, 86)
        Me.lbl_Price.Name = "lbl_Price"
        Me.lbl_Price.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Price.Size = New System.Drawing.Size(97, 29)
        Me.lbl_Price.TabIndex = 10
        Me.lbl_Price.Text = "مبلغ هر واحد:"
        Me.lbl_Price.Visible = False
        '
        'Price_Vahed
        '
        Me.Price_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Vahed.BackColor = System.Drawing.Color.White
        Me.Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vahed.Location = New System.Drawing.Point(230, 82)
        Me.Price_Vahed.Name = "Price_Vahed"
        Me.Price_Vahed.Size = New System.Drawing.Size(158, 36)
        Me.Price_Vahed.TabIndex = 11
        Me.Price_Vahed.Visible = False
        Me.Price_Vahed.z_RedOnly = False
        '
        'Frm_A_Tolid_Sabt
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 398)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_A_Tolid_Sabt"
        Me.Text = "مواد اولیه مصرفی و ضایعات آن"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtNUM As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Kala As Z_SH
    Friend WithEvents lblVahed As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Z_S_Anbar As Z_SH
    Friend WithEvents Z_S_Anbar2 As Z_SH
    Friend WithEvents Z_S_Kala2 As Z_SH
    Friend WithEvents txtNUM2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblVahed2 As System.Windows.Forms.Label
    Friend WithEvents lbl_Price As System.Windows.Forms.Label
    Friend WithEvents Price_Vahed As RALVELIN.Tools.Z_Price
End Class
