<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_H_Hesab_New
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
    Me.CmdSave = New System.Windows.Forms.Button()
    Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
    Me.Label2 = New System.Windows.Forms.Label()
    Me.TextBox2 = New ESH.Tools.Textbox()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TextBox1 = New ESH.Tools.Textbox()
    Me.TextBox3 = New ESH.Tools.Textbox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.TextBox4 = New ESH.Tools.Textbox()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Z_SH1 = New Z_SH()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'CmdExit
    '
    Me.CmdExit.BackColor = MdlsGraphic.G_Cmd_BackColor
    Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdExit.Location = New System.Drawing.Point(8, 27)
    Me.CmdExit.Name = "CmdExit"
    Me.CmdExit.Size = New System.Drawing.Size(100, 35)
    Me.CmdExit.TabIndex = 2
    Me.CmdExit.Text = "خروج"
    Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
    Me.CmdExit.UseVisualStyleBackColor = False
    '
    'CmdSave
    '
    Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CmdSave.BackColor = MdlsGraphic.G_Cmd_BackColor
    Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.CmdSave.Location = New System.Drawing.Point(495, 27)
    Me.CmdSave.Name = "CmdSave"
    Me.CmdSave.Size = New System.Drawing.Size(100, 35)
    Me.CmdSave.TabIndex = 0
    Me.CmdSave.Text = "ذخیره"
    Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
    Me.CmdSave.UseVisualStyleBackColor = False
    '
    'ToltHelp
    '
    Me.ToltHelp.AutoPopDelay = 5000
    Me.ToltHelp.InitialDelay = 1000
    Me.ToltHelp.ReshowDelay = 100
    Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Enabled = False
    Me.Label2.Location = New System.Drawing.Point(324, 64)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(34, 29)
    Me.Label2.TabIndex = 2
    Me.Label2.Text = "نام:"
    '
    'TextBox2
    '
    Me.TextBox2.Enabled = False
    Me.TextBox2.Location = New System.Drawing.Point(12, 61)
    Me.TextBox2.MaxLength = 0
    Me.TextBox2.Name = "TextBox2"
    Me.TextBox2.Size = New System.Drawing.Size(307, 36)
    Me.TextBox2.TabIndex = 3
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Enabled = False
    Me.Label1.Location = New System.Drawing.Point(509, 64)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label1.Size = New System.Drawing.Size(106, 29)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "كد حساب قبل:"
    '
    'TextBox1
    '
    Me.TextBox1.Enabled = False
    Me.TextBox1.Location = New System.Drawing.Point(364, 61)
    Me.TextBox1.MaxLength = 0
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Size = New System.Drawing.Size(139, 36)
    Me.TextBox1.TabIndex = 1
    '
    'TextBox3
    '
    Me.TextBox3.Location = New System.Drawing.Point(434, 129)
    Me.TextBox3.MaxLength = 5
    Me.TextBox3.Name = "TextBox3"
    Me.TextBox3.Size = New System.Drawing.Size(94, 36)
    Me.TextBox3.TabIndex = 5
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Location = New System.Drawing.Point(349, 132)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(79, 29)
    Me.Label4.TabIndex = 6
    Me.Label4.Text = "نام حساب:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(534, 132)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label3.Size = New System.Drawing.Size(80, 29)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "كد حساب:"
    '
    'TextBox4
    '
    Me.TextBox4.Location = New System.Drawing.Point(11, 129)
    Me.TextBox4.MaxLength = 50
    Me.TextBox4.Name = "TextBox4"
    Me.TextBox4.Size = New System.Drawing.Size(332, 36)
    Me.TextBox4.TabIndex = 7
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.Z_SH1)
    Me.GroupBox1.Controls.Add(Me.CmdSave)
    Me.GroupBox1.Controls.Add(Me.CmdExit)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 194)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(602, 68)
    Me.GroupBox1.TabIndex = 8
    Me.GroupBox1.TabStop = False
    '
    'Z_SH1
    '
    Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
    Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.Z_SH1.Location = New System.Drawing.Point(123, 17)
    Me.Z_SH1.Name = "Z_SH1"
    Me.Z_SH1.Size = New System.Drawing.Size(353, 48)
    Me.Z_SH1.TabIndex = 1
    Me.Z_SH1.z_Caption = "گروه"
    Me.Z_SH1.z_Filde_Name = "H_Groh"
    Me.Z_SH1.z_ID = "0"
    Me.Z_SH1.z_ID_Name = "Code_Groh"
    Me.Z_SH1.z_Name_Name = "Name_Groh"
    Me.Z_SH1.z_Noe = Z_SH.Ze_Noe_Main.zn_H_Groh
    Me.Z_SH1.Z_NoeCode = 0
    Me.Z_SH1.Z_SQL = Nothing
    Me.Z_SH1.Text = ""
    '
    'Frm_H_Hesab_New
    '
    Me.BackColor = MdlsGraphic.G_Form_BackColor
    Me.CancelButton = Me.CmdExit
    Me.ClientSize = New System.Drawing.Size(620, 274)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.TextBox4)
    Me.Controls.Add(Me.TextBox3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.TextBox2)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.TextBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
    Me.Name = "Frm_H_Hesab_New"
    Me.Text = "تعريف حساب"
    Me.GroupBox1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents CmdExit As System.Windows.Forms.Button
  Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
  Friend WithEvents CmdSave As System.Windows.Forms.Button
  Friend WithEvents TextBox2 As ESH.Tools.Textbox
  Friend WithEvents TextBox1 As ESH.Tools.Textbox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents TextBox3 As ESH.Tools.Textbox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents TextBox4 As ESH.Tools.Textbox
  Friend WithEvents Z_SH1 As Z_SH
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
