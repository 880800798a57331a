<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Auto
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
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtMande = New ESH.Tools.Z_Price()
        Me.TxtBes = New ESH.Tools.Z_Price()
        Me.TxtBed = New ESH.Tools.Z_Price()
        Me.Z_SH1 = New Sarresid.Z_SH()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lbl5 = New System.Windows.Forms.Label()
        Me.lbl4 = New System.Windows.Forms.Label()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.CMB_User = New ESH.Tools.ComboBox()
        Me.cmbNoe = New ESH.Tools.ComboBox()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Z_SH2 = New Sarresid.Z_SH()
        Me.Z_SH_Shobe = New Sarresid.Z_SH()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(800, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(116, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلا" & _
                "عاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'DGW
        '
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.Location = New System.Drawing.Point(10, 49)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.ReadOnly = True
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Size = New System.Drawing.Size(923, 173)
        Me.DGW.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.txtMande)
        Me.GroupBox1.Controls.Add(Me.TxtBes)
        Me.GroupBox1.Controls.Add(Me.TxtBed)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 479)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(922, 69)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'txtMande
        '
        Me.txtMande.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMande.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtMande.IS_Focus_Format = True
        Me.txtMande.IS_NextFocus = True
        Me.txtMande.Location = New System.Drawing.Point(11, 22)
        Me.txtMande.Name = "txtMande"
        Me.txtMande.Size = New System.Drawing.Size(135, 35)
        Me.txtMande.TabIndex = 3
        Me.txtMande.text = "0"
        Me.txtMande.Value = 0.0R
        Me.txtMande.z_Price = 0.0R
        Me.txtMande.z_RedOnly = True
        '
        'TxtBes
        '
        Me.TxtBes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBes.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBes.ForeColor = System.Drawing.Color.Brown
        Me.TxtBes.IS_Focus_Format = True
        Me.TxtBes.IS_NextFocus = True
        Me.TxtBes.Location = New System.Drawing.Point(152, 22)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.Size = New System.Drawing.Size(135, 35)
        Me.TxtBes.TabIndex = 2
        Me.TxtBes.text = "0"
        Me.TxtBes.Value = 0.0R
        Me.TxtBes.z_Price = 0.0R
        Me.TxtBes.z_RedOnly = True
        '
        'TxtBed
        '
        Me.TxtBed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBed.ForeColor = System.Drawing.Color.Blue
        Me.TxtBed.IS_Focus_Format = True
        Me.TxtBed.IS_NextFocus = True
        Me.TxtBed.Location = New System.Drawing.Point(293, 22)
        Me.TxtBed.Name = "TxtBed"
        Me.TxtBed.Size = New System.Drawing.Size(135, 35)
        Me.TxtBed.TabIndex = 1
        Me.TxtBed.text = "0"
        Me.TxtBed.Value = 0.0R
        Me.TxtBed.z_Price = 0.0R
        Me.TxtBed.z_RedOnly = True
        '
        'Z_SH1
        '
        Me.Z_SH1.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH1.Location = New System.Drawing.Point(10, 230)
        Me.Z_SH1.Name = "Z_SH1"
        Me.Z_SH1.Size = New System.Drawing.Size(740, 48)
        Me.Z_SH1.TabIndex = 1
        Me.Z_SH1.z_Caption = "سند حسابداري:"
        Me.Z_SH1.z_Filde_Name = "HS_Sanad"
        Me.Z_SH1.z_ID = "0"
        Me.Z_SH1.z_ID_Name = "Code_S"
        Me.Z_SH1.z_Name_Name = "Sharh_S"
        Me.Z_SH1.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Asnad
        Me.Z_SH1.Z_NoeCode = 0
        Me.Z_SH1.Z_SQL = Nothing
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.Normal
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(6, 89)
        Me.txtSharh.MaxLength = 60
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(649, 36)
        Me.txtSharh.TabIndex = 9
        Me.txtSharh.Value = ""
        '
        'Z_Date1
        '
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(377, 34)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(135, 35)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.BackColor = System.Drawing.Color.Transparent
        Me.lbl2.Location = New System.Drawing.Point(509, 37)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl2.Size = New System.Drawing.Size(78, 29)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Text = "تاريخ سند:"
        '
        'lbl5
        '
        Me.lbl5.AutoSize = True
        Me.lbl5.BackColor = System.Drawing.Color.Transparent
        Me.lbl5.Location = New System.Drawing.Point(661, 92)
        Me.lbl5.Name = "lbl5"
        Me.lbl5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl5.Size = New System.Drawing.Size(79, 29)
        Me.lbl5.TabIndex = 8
        Me.lbl5.Text = "شرح سند:"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.BackColor = System.Drawing.Color.Transparent
        Me.lbl4.Location = New System.Drawing.Point(111, 39)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl4.Size = New System.Drawing.Size(89, 29)
        Me.lbl4.TabIndex = 6
        Me.lbl4.Text = "قفل كاربري:"
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.BackColor = System.Drawing.Color.Transparent
        Me.lbl3.Location = New System.Drawing.Point(310, 39)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl3.Size = New System.Drawing.Size(68, 29)
        Me.lbl3.TabIndex = 4
        Me.lbl3.Text = "نوع سند:"
        '
        'CMB_User
        '
        Me.CMB_User.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_User.Enabled = False
        Me.CMB_User.FormattingEnabled = True
        Me.CMB_User.IS_NextFocus = True
        Me.CMB_User.Location = New System.Drawing.Point(6, 35)
        Me.CMB_User.Name = "CMB_User"
        Me.CMB_User.Size = New System.Drawing.Size(107, 37)
        Me.CMB_User.TabIndex = 7
        Me.CMB_User.Value = -1
        '
        'cmbNoe
        '
        Me.cmbNoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe.Enabled = False
        Me.cmbNoe.FormattingEnabled = True
        Me.cmbNoe.IS_NextFocus = True
        Me.cmbNoe.Items.AddRange(New Object() {"يادداشت شخصي", "سند موقت"})
        Me.cmbNoe.Location = New System.Drawing.Point(199, 35)
        Me.cmbNoe.Name = "cmbNoe"
        Me.cmbNoe.Size = New System.Drawing.Size(114, 37)
        Me.cmbNoe.TabIndex = 5
        Me.cmbNoe.Value = -1
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.BackColor = System.Drawing.Color.Transparent
        Me.lbl1.Location = New System.Drawing.Point(656, 38)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl1.Size = New System.Drawing.Size(86, 29)
        Me.lbl1.TabIndex = 0
        Me.lbl1.Text = "شماره سند:"
        '
        'txtCode
        '
        Me.txtCode.Enabled = False
        Me.txtCode.IS_NextFocus = True
        Me.txtCode.IS_No_Clear = False
        Me.txtCode.IS_Number = ESH.Tools.Textbox.Noe_Text.Normal
        Me.txtCode.IS_Validate = False
        Me.txtCode.Location = New System.Drawing.Point(586, 34)
        Me.txtCode.MaxLength = 7
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(69, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CMB_User)
        Me.GroupBox2.Controls.Add(Me.lbl1)
        Me.GroupBox2.Controls.Add(Me.lbl5)
        Me.GroupBox2.Controls.Add(Me.txtCode)
        Me.GroupBox2.Controls.Add(Me.Z_Date1)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.cmbNoe)
        Me.GroupBox2.Controls.Add(Me.lbl3)
        Me.GroupBox2.Controls.Add(Me.lbl4)
        Me.GroupBox2.Controls.Add(Me.lbl2)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 334)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(740, 133)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(760, 238)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(156, 33)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ذخيره در سند جاري"
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(756, 347)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 33)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "ذخيره در سند جديد"
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(758, 294)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(158, 33)
        Me.RadioButton3.TabIndex = 5
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "ذخيره در سند امروز"
        Me.RadioButton3.UseVisualStyleBackColor = False
        '
        'Z_SH2
        '
        Me.Z_SH2.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_SH2.Location = New System.Drawing.Point(10, 286)
        Me.Z_SH2.Name = "Z_SH2"
        Me.Z_SH2.Size = New System.Drawing.Size(740, 48)
        Me.Z_SH2.TabIndex = 6
        Me.Z_SH2.z_Caption = "سند حسابداري:"
        Me.Z_SH2.z_Filde_Name = "HS_Sanad"
        Me.Z_SH2.z_ID = "0"
        Me.Z_SH2.z_ID_Name = "Code_S"
        Me.Z_SH2.z_Name_Name = "Sharh_S"
        Me.Z_SH2.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Asnad
        Me.Z_SH2.Z_NoeCode = 0
        Me.Z_SH2.Z_SQL = Nothing
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(434, 22)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(345, 36)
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
        'Frm_HS_Auto
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ClientSize = New System.Drawing.Size(944, 560)
        Me.Controls.Add(Me.RadioButton3)
        Me.Controls.Add(Me.Z_SH2)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Z_SH1)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_Auto"
        Me.Text = "ذخيره سند حسابداري"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents txtMande As ESH.Tools.Z_Price
    Friend WithEvents TxtBes As ESH.Tools.Z_Price
    Friend WithEvents TxtBed As ESH.Tools.Z_Price
    Friend WithEvents Z_SH1 As Sarresid.Z_SH
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents lbl5 As System.Windows.Forms.Label
    Friend WithEvents lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl3 As System.Windows.Forms.Label
    Friend WithEvents CMB_User As ESH.Tools.ComboBox
    Friend WithEvents cmbNoe As ESH.Tools.ComboBox
    Friend WithEvents lbl1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Z_SH2 As Sarresid.Z_SH
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
End Class
