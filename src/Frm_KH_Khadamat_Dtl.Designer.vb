<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KH_Khadamat_Dtl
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
        Me.lbl = New System.Windows.Forms.Label()
        Me.txtNUM = New ESH.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Z_KH_DTL = New Sarresid.Z_SH()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblHorof = New System.Windows.Forms.Label()
        Me.Price_Jame = New ESH.Tools.Z_Price()
        Me.lblVahed = New System.Windows.Forms.Label()
        Me.Price_Vahed = New ESH.Tools.Z_Price()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Price_Takhfif = New ESH.Tools.Z_Price()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بان" &
                "ك اطلاعاتي ذخيره مي شوند")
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
        Me.lbl.Location = New System.Drawing.Point(700, 38)
        Me.lbl.Name = "lbl"
        Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl.Size = New System.Drawing.Size(52, 29)
        Me.lbl.TabIndex = 2
        Me.lbl.Text = "مقدار:"
        '
        'txtNUM
        '
        Me.txtNUM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNUM.IS_NextFocus = True
        Me.txtNUM.IS_Number = ESH.Tools.Textbox.Noe_Text.Fars
        Me.txtNUM.IS_Validate = False
        Me.txtNUM.Location = New System.Drawing.Point(586, 34)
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
        Me.GroupBox1.Location = New System.Drawing.Point(10, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.Fars
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(5, 27)
        Me.txtSharh.MaxLength = 50
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(363, 36)
        Me.txtSharh.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(417, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(97, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "مبلغ هر واحد:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(374, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "شرح:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(171, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(63, 29)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "جمع كل:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.Z_KH_DTL)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 33)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 69)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'Z_KH_DTL
        '
        Me.Z_KH_DTL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_KH_DTL.BackColor = System.Drawing.Color.Transparent
        Me.Z_KH_DTL.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_KH_DTL.Location = New System.Drawing.Point(428, 27)
        Me.Z_KH_DTL.Name = "Z_KH_DTL"
        Me.Z_KH_DTL.Size = New System.Drawing.Size(319, 37)
        Me.Z_KH_DTL.TabIndex = 0
        Me.Z_KH_DTL.z_Caption = "خدمات"
        Me.Z_KH_DTL.z_Filde_Name = "KH_T_DTL"
        Me.Z_KH_DTL.z_ID = "0"
        Me.Z_KH_DTL.z_ID_Name = "Code_KHS"
        Me.Z_KH_DTL.z_Name_Name = "Name_KHS"
        Me.Z_KH_DTL.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_KH_T_DTL
        Me.Z_KH_DTL.Z_NoeCode = 0
        Me.Z_KH_DTL.Z_SQL = Nothing
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Price_Takhfif)
        Me.GroupBox3.Controls.Add(Me.lblHorof)
        Me.GroupBox3.Controls.Add(Me.Price_Jame)
        Me.GroupBox3.Controls.Add(Me.txtNUM)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lbl)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblVahed)
        Me.GroupBox3.Controls.Add(Me.Price_Vahed)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 120)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        '
        'lblHorof
        '
        Me.lblHorof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHorof.AutoSize = True
        Me.lblHorof.BackColor = System.Drawing.Color.Transparent
        Me.lblHorof.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHorof.Location = New System.Drawing.Point(454, 84)
        Me.lblHorof.Name = "lblHorof"
        Me.lblHorof.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHorof.Size = New System.Drawing.Size(295, 29)
        Me.lblHorof.TabIndex = 14
        Me.lblHorof.Text = "يكصد و بيست و پنج ريال معدل پنج هزار تومان"
        Me.lblHorof.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Price_Jame
        '
        Me.Price_Jame.BackColor = System.Drawing.Color.White
        Me.Price_Jame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame.IS_NextFocus = True
        Me.Price_Jame.Location = New System.Drawing.Point(7, 78)
        Me.Price_Jame.Name = "Price_Jame"
        Me.Price_Jame.Size = New System.Drawing.Size(158, 36)
        Me.Price_Jame.TabIndex = 13
        Me.Price_Jame.z_Price = 0R
        Me.Price_Jame.z_RedOnly = False
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed.Location = New System.Drawing.Point(516, 38)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed.TabIndex = 4
        Me.lblVahed.Text = "كيلوگرم"
        '
        'Price_Vahed
        '
        Me.Price_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Vahed.BackColor = System.Drawing.Color.White
        Me.Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vahed.IS_NextFocus = True
        Me.Price_Vahed.Location = New System.Drawing.Point(253, 34)
        Me.Price_Vahed.Name = "Price_Vahed"
        Me.Price_Vahed.Size = New System.Drawing.Size(158, 36)
        Me.Price_Vahed.TabIndex = 9
        Me.Price_Vahed.z_Price = 0R
        Me.Price_Vahed.z_RedOnly = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(171, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(59, 29)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "تخفیف:"
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Takhfif.BackColor = System.Drawing.Color.White
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.IS_NextFocus = True
        Me.Price_Takhfif.Location = New System.Drawing.Point(7, 31)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(158, 36)
        Me.Price_Takhfif.TabIndex = 18
        Me.Price_Takhfif.z_Price = 0R
        Me.Price_Takhfif.z_RedOnly = False
        '
        'Frm_KH_Khadamat_Dtl
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 309)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_KH_Khadamat_Dtl"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtNUM As ESH.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_KH_DTL As Z_SH
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents Price_Vahed As ESH.Tools.Z_Price
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Price_Jame As ESH.Tools.Z_Price
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHorof As System.Windows.Forms.Label
    Friend WithEvents lblVahed As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Price_Takhfif As ESH.Tools.Z_Price
End Class
