<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_F_Sabt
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
        Me.lblAlarm = New System.Windows.Forms.Label()
        Me.cmbVahed = New ESH.Tools.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.lblVahed = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblMoadel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdKartex = New System.Windows.Forms.Button()
        Me.Z_S_Kala = New Sarresid.Z_SH()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtZarib = New ESH.Tools.Textbox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Price_Takhfif = New ESH.Tools.Z_Price()
        Me.lblHorof = New System.Windows.Forms.Label()
        Me.Price_Jame = New ESH.Tools.Z_Price()
        Me.Price_Vahed = New ESH.Tools.Z_Price()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.lblMojodi = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GR_Rial = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Price_Jame2 = New ESH.Tools.Z_Price()
        Me.txt_Takhfif = New ESH.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblHad = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TXT_Fild_2 = New ESH.Tools.Textbox()
        Me.lbl_Fild_2 = New System.Windows.Forms.Label()
        Me.TXT_Fild_1 = New ESH.Tools.Textbox()
        Me.lbl_Fild_1 = New System.Windows.Forms.Label()
        Me.Z_S_Anbar = New Sarresid.Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GR_Rial.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز " & _
                "با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.lbl.Location = New System.Drawing.Point(486, 34)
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
        Me.txtNUM.IS_No_Clear = False
        Me.txtNUM.IS_Number = ESH.Tools.Textbox.Noe_Text.Number_Dot
        Me.txtNUM.IS_Validate = False
        Me.txtNUM.Location = New System.Drawing.Point(372, 30)
        Me.txtNUM.MaxLength = 8
        Me.txtNUM.Name = "txtNUM"
        Me.txtNUM.Size = New System.Drawing.Size(108, 36)
        Me.txtNUM.TabIndex = 3
        Me.txtNUM.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblAlarm)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 451)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(756, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'lblAlarm
        '
        Me.lblAlarm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAlarm.AutoSize = True
        Me.lblAlarm.BackColor = System.Drawing.Color.Black
        Me.lblAlarm.ForeColor = System.Drawing.Color.Red
        Me.lblAlarm.Location = New System.Drawing.Point(229, 27)
        Me.lblAlarm.Name = "lblAlarm"
        Me.lblAlarm.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAlarm.Size = New System.Drawing.Size(279, 29)
        Me.lblAlarm.TabIndex = 15
        Me.lblAlarm.Text = "موجودی کالا از حد سفارش کمتر شده است"
        Me.lblAlarm.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblAlarm.Visible = False
        '
        'cmbVahed
        '
        Me.cmbVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVahed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVahed.FormattingEnabled = True
        Me.cmbVahed.IS_NextFocus = True
        Me.cmbVahed.Location = New System.Drawing.Point(540, 30)
        Me.cmbVahed.Name = "cmbVahed"
        Me.cmbVahed.Size = New System.Drawing.Size(141, 37)
        Me.cmbVahed.TabIndex = 1
        Me.cmbVahed.Value = -1
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(682, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 29)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "واحد كالا:"
        '
        'txtSharh
        '
        Me.txtSharh.IS_NextFocus = True
        Me.txtSharh.IS_No_Clear = False
        Me.txtSharh.IS_Number = ESH.Tools.Textbox.Noe_Text.Yazeh
        Me.txtSharh.IS_Validate = False
        Me.txtSharh.Location = New System.Drawing.Point(5, 27)
        Me.txtSharh.MaxLength = 50
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(248, 36)
        Me.txtSharh.TabIndex = 2
        Me.txtSharh.Value = ""
        '
        'lblVahed
        '
        Me.lblVahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVahed.AutoSize = True
        Me.lblVahed.BackColor = System.Drawing.Color.Transparent
        Me.lblVahed.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblVahed.Location = New System.Drawing.Point(302, 34)
        Me.lblVahed.Name = "lblVahed"
        Me.lblVahed.Size = New System.Drawing.Size(64, 29)
        Me.lblVahed.TabIndex = 4
        Me.lblVahed.Text = "كيلوگرم"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(652, 39)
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
        Me.Label4.Location = New System.Drawing.Point(254, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 29)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "شرح:"
        '
        'lblMoadel
        '
        Me.lblMoadel.AutoSize = True
        Me.lblMoadel.BackColor = System.Drawing.Color.Transparent
        Me.lblMoadel.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblMoadel.Location = New System.Drawing.Point(3, 34)
        Me.lblMoadel.Name = "lblMoadel"
        Me.lblMoadel.Size = New System.Drawing.Size(103, 29)
        Me.lblMoadel.TabIndex = 7
        Me.lblMoadel.Text = "معادل 1000 گرم"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(147, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(97, 29)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "مبلغ واحد کل:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmdKartex)
        Me.GroupBox2.Controls.Add(Me.txtSharh)
        Me.GroupBox2.Controls.Add(Me.Z_S_Kala)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(756, 69)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'cmdKartex
        '
        Me.cmdKartex.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdKartex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKartex.Location = New System.Drawing.Point(310, 27)
        Me.cmdKartex.Name = "cmdKartex"
        Me.cmdKartex.Size = New System.Drawing.Size(77, 36)
        Me.cmdKartex.TabIndex = 16
        Me.cmdKartex.Text = "کارتکس"
        Me.cmdKartex.UseVisualStyleBackColor = False
        '
        'Z_S_Kala
        '
        Me.Z_S_Kala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala.Location = New System.Drawing.Point(393, 27)
        Me.Z_S_Kala.Name = "Z_S_Kala"
        Me.Z_S_Kala.Size = New System.Drawing.Size(354, 37)
        Me.Z_S_Kala.TabIndex = 0
        Me.Z_S_Kala.z_Caption = "كالا:"
        Me.Z_S_Kala.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala.z_ID = "0"
        Me.Z_S_Kala.z_ID_Name = "Code_K"
        Me.Z_S_Kala.z_Name_Name = "Name_K"
        Me.Z_S_Kala.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala.Z_NoeCode = 0
        Me.Z_S_Kala.Z_SQL = Nothing
        Me.Z_S_Kala.Z_SQL_Anbar = Nothing
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtZarib)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtNUM)
        Me.GroupBox3.Controls.Add(Me.lbl)
        Me.GroupBox3.Controls.Add(Me.cmbVahed)
        Me.GroupBox3.Controls.Add(Me.lblMoadel)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.lblVahed)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 151)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(756, 81)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "مقداری"
        '
        'txtZarib
        '
        Me.txtZarib.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZarib.IS_NextFocus = True
        Me.txtZarib.IS_No_Clear = False
        Me.txtZarib.IS_Number = ESH.Tools.Textbox.Noe_Text.Number_Dot
        Me.txtZarib.IS_Validate = False
        Me.txtZarib.Location = New System.Drawing.Point(170, 30)
        Me.txtZarib.MaxLength = 6
        Me.txtZarib.Name = "txtZarib"
        Me.txtZarib.Size = New System.Drawing.Size(71, 36)
        Me.txtZarib.TabIndex = 6
        Me.txtZarib.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(241, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(60, 29)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ضريب:"
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Location = New System.Drawing.Point(431, 35)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(36, 36)
        Me.CmdSelect.TabIndex = 15
        Me.CmdSelect.Text = "..."
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(366, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(59, 29)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "تخفيف:"
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.IS_Big_Price = False
        Me.Price_Takhfif.IS_Focus_Format = True
        Me.Price_Takhfif.IS_NextFocus = True
        Me.Price_Takhfif.Location = New System.Drawing.Point(241, 35)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(125, 36)
        Me.Price_Takhfif.TabIndex = 11
        Me.Price_Takhfif.text = "0"
        Me.Price_Takhfif.Value = 0.0R
        Me.Price_Takhfif.z_Price = 0.0R
        Me.Price_Takhfif.z_RedOnly = False
        '
        'lblHorof
        '
        Me.lblHorof.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHorof.AutoSize = True
        Me.lblHorof.BackColor = System.Drawing.Color.Transparent
        Me.lblHorof.ForeColor = System.Drawing.Color.ForestGreen
        Me.lblHorof.Location = New System.Drawing.Point(454, 85)
        Me.lblHorof.Name = "lblHorof"
        Me.lblHorof.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblHorof.Size = New System.Drawing.Size(295, 29)
        Me.lblHorof.TabIndex = 14
        Me.lblHorof.Text = "يكصد و بيست و پنج ريال معدل پنج هزار تومان"
        Me.lblHorof.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Price_Jame
        '
        Me.Price_Jame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame.IS_Big_Price = False
        Me.Price_Jame.IS_Focus_Format = True
        Me.Price_Jame.IS_NextFocus = True
        Me.Price_Jame.Location = New System.Drawing.Point(5, 77)
        Me.Price_Jame.Name = "Price_Jame"
        Me.Price_Jame.Size = New System.Drawing.Size(140, 36)
        Me.Price_Jame.TabIndex = 13
        Me.Price_Jame.text = "0"
        Me.Price_Jame.Value = 0.0R
        Me.Price_Jame.z_Price = 0.0R
        Me.Price_Jame.z_RedOnly = False
        '
        'Price_Vahed
        '
        Me.Price_Vahed.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Price_Vahed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Vahed.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Vahed.IS_Big_Price = True
        Me.Price_Vahed.IS_Focus_Format = True
        Me.Price_Vahed.IS_NextFocus = True
        Me.Price_Vahed.Location = New System.Drawing.Point(473, 35)
        Me.Price_Vahed.Name = "Price_Vahed"
        Me.Price_Vahed.Size = New System.Drawing.Size(173, 36)
        Me.Price_Vahed.TabIndex = 9
        Me.Price_Vahed.text = "0"
        Me.Price_Vahed.Value = 0.0R
        Me.Price_Vahed.z_Price = 0.0R
        Me.Price_Vahed.z_RedOnly = False
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("B Titr", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Maroon
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 23
        Me.ListBox1.Location = New System.Drawing.Point(763, 0)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(329, 142)
        Me.ListBox1.TabIndex = 16
        Me.ListBox1.Visible = False
        '
        'lblMojodi
        '
        Me.lblMojodi.AutoSize = True
        Me.lblMojodi.BackColor = System.Drawing.Color.Transparent
        Me.lblMojodi.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblMojodi.Location = New System.Drawing.Point(19, 9)
        Me.lblMojodi.Name = "lblMojodi"
        Me.lblMojodi.Size = New System.Drawing.Size(103, 29)
        Me.lblMojodi.TabIndex = 8
        Me.lblMojodi.Text = "                              "
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(128, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Size = New System.Drawing.Size(92, 29)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "موجودی کالا:"
        '
        'GR_Rial
        '
        Me.GR_Rial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GR_Rial.Controls.Add(Me.Label11)
        Me.GR_Rial.Controls.Add(Me.Label9)
        Me.GR_Rial.Controls.Add(Me.Price_Jame2)
        Me.GR_Rial.Controls.Add(Me.txt_Takhfif)
        Me.GR_Rial.Controls.Add(Me.Label7)
        Me.GR_Rial.Controls.Add(Me.CmdSelect)
        Me.GR_Rial.Controls.Add(Me.Price_Vahed)
        Me.GR_Rial.Controls.Add(Me.Label5)
        Me.GR_Rial.Controls.Add(Me.Label3)
        Me.GR_Rial.Controls.Add(Me.Price_Takhfif)
        Me.GR_Rial.Controls.Add(Me.Label6)
        Me.GR_Rial.Controls.Add(Me.Price_Jame)
        Me.GR_Rial.Controls.Add(Me.lblHorof)
        Me.GR_Rial.Location = New System.Drawing.Point(10, 238)
        Me.GR_Rial.Name = "GR_Rial"
        Me.GR_Rial.Size = New System.Drawing.Size(756, 124)
        Me.GR_Rial.TabIndex = 17
        Me.GR_Rial.TabStop = False
        Me.GR_Rial.Text = "ریالی"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(672, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(48, 29)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "(جزء)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(147, 81)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(63, 29)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "جمع کل:"
        '
        'Price_Jame2
        '
        Me.Price_Jame2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Jame2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Jame2.IS_Big_Price = False
        Me.Price_Jame2.IS_Focus_Format = True
        Me.Price_Jame2.IS_NextFocus = True
        Me.Price_Jame2.Location = New System.Drawing.Point(5, 35)
        Me.Price_Jame2.Name = "Price_Jame2"
        Me.Price_Jame2.Size = New System.Drawing.Size(140, 36)
        Me.Price_Jame2.TabIndex = 20
        Me.Price_Jame2.text = "0"
        Me.Price_Jame2.Value = 0.0R
        Me.Price_Jame2.z_Price = 0.0R
        Me.Price_Jame2.z_RedOnly = False
        '
        'txt_Takhfif
        '
        Me.txt_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Takhfif.IS_NextFocus = True
        Me.txt_Takhfif.IS_No_Clear = False
        Me.txt_Takhfif.IS_Number = ESH.Tools.Textbox.Noe_Text.Number_Dot
        Me.txt_Takhfif.IS_Validate = False
        Me.txt_Takhfif.Location = New System.Drawing.Point(241, 77)
        Me.txt_Takhfif.MaxLength = 6
        Me.txt_Takhfif.Name = "txt_Takhfif"
        Me.txt_Takhfif.Size = New System.Drawing.Size(43, 36)
        Me.txt_Takhfif.TabIndex = 18
        Me.txt_Takhfif.Value = New Decimal(New Integer() {0, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(290, 81)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(114, 29)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "تخفیف درصدی:"
        '
        'lblHad
        '
        Me.lblHad.AutoSize = True
        Me.lblHad.BackColor = System.Drawing.Color.Transparent
        Me.lblHad.ForeColor = System.Drawing.Color.DarkOrchid
        Me.lblHad.Location = New System.Drawing.Point(251, 9)
        Me.lblHad.Name = "lblHad"
        Me.lblHad.Size = New System.Drawing.Size(103, 29)
        Me.lblHad.TabIndex = 18
        Me.lblHad.Text = "                              "
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(354, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(88, 29)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "حد سفارش:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TXT_Fild_2)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_2)
        Me.GroupBox4.Controls.Add(Me.TXT_Fild_1)
        Me.GroupBox4.Controls.Add(Me.lbl_Fild_1)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 368)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(756, 82)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "فیلدهای اختصاصی"
        '
        'TXT_Fild_2
        '
        Me.TXT_Fild_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Fild_2.IS_NextFocus = True
        Me.TXT_Fild_2.IS_No_Clear = False
        Me.TXT_Fild_2.IS_Number = ESH.Tools.Textbox.Noe_Text.Yazeh
        Me.TXT_Fild_2.IS_Validate = False
        Me.TXT_Fild_2.Location = New System.Drawing.Point(9, 35)
        Me.TXT_Fild_2.MaxLength = 15
        Me.TXT_Fild_2.Name = "TXT_Fild_2"
        Me.TXT_Fild_2.Size = New System.Drawing.Size(250, 36)
        Me.TXT_Fild_2.TabIndex = 8
        Me.TXT_Fild_2.Value = ""
        '
        'lbl_Fild_2
        '
        Me.lbl_Fild_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_2.AutoSize = True
        Me.lbl_Fild_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_2.Location = New System.Drawing.Point(265, 38)
        Me.lbl_Fild_2.Name = "lbl_Fild_2"
        Me.lbl_Fild_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_2.Size = New System.Drawing.Size(60, 29)
        Me.lbl_Fild_2.TabIndex = 7
        Me.lbl_Fild_2.Text = "ضريب:"
        '
        'TXT_Fild_1
        '
        Me.TXT_Fild_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TXT_Fild_1.IS_NextFocus = True
        Me.TXT_Fild_1.IS_No_Clear = False
        Me.TXT_Fild_1.IS_Number = ESH.Tools.Textbox.Noe_Text.Yazeh
        Me.TXT_Fild_1.IS_Validate = False
        Me.TXT_Fild_1.Location = New System.Drawing.Point(425, 35)
        Me.TXT_Fild_1.MaxLength = 15
        Me.TXT_Fild_1.Name = "TXT_Fild_1"
        Me.TXT_Fild_1.Size = New System.Drawing.Size(250, 36)
        Me.TXT_Fild_1.TabIndex = 6
        Me.TXT_Fild_1.Value = ""
        '
        'lbl_Fild_1
        '
        Me.lbl_Fild_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Fild_1.AutoSize = True
        Me.lbl_Fild_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fild_1.Location = New System.Drawing.Point(681, 39)
        Me.lbl_Fild_1.Name = "lbl_Fild_1"
        Me.lbl_Fild_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Fild_1.Size = New System.Drawing.Size(60, 29)
        Me.lbl_Fild_1.TabIndex = 5
        Me.lbl_Fild_1.Text = "ضريب:"
        '
        'Z_S_Anbar
        '
        Me.Z_S_Anbar.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Anbar.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Anbar.Location = New System.Drawing.Point(10, 49)
        Me.Z_S_Anbar.Name = "Z_S_Anbar"
        Me.Z_S_Anbar.Size = New System.Drawing.Size(753, 36)
        Me.Z_S_Anbar.TabIndex = 0
        Me.Z_S_Anbar.z_Caption = "انبار كالا:"
        Me.Z_S_Anbar.z_Filde_Name = "A_T_Anbar"
        Me.Z_S_Anbar.z_ID = "0"
        Me.Z_S_Anbar.z_ID_Name = "Code_AN"
        Me.Z_S_Anbar.z_Name_Name = "Name_AN"
        Me.Z_S_Anbar.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_A_T_Anbar
        Me.Z_S_Anbar.Z_NoeCode = 0
        Me.Z_S_Anbar.Z_SQL = Nothing
        Me.Z_S_Anbar.Z_SQL_Anbar = Nothing
        '
        'Frm_A_F_Sabt
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(778, 530)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblHad)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.GR_Rial)
        Me.Controls.Add(Me.Z_S_Anbar)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblMojodi)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Name = "Frm_A_F_Sabt"
        Me.Text = "ثبت جديد"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GR_Rial.ResumeLayout(False)
        Me.GR_Rial.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txtNUM As ESH.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Kala As Z_SH
    Friend WithEvents cmbVahed As ESH.Tools.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents lblVahed As System.Windows.Forms.Label
    Friend WithEvents Price_Vahed As ESH.Tools.Z_Price
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMoadel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Price_Jame As ESH.Tools.Z_Price
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHorof As System.Windows.Forms.Label
    Friend WithEvents txtZarib As ESH.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Price_Takhfif As ESH.Tools.Z_Price
    Friend WithEvents lblMojodi As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Z_S_Anbar As Z_SH
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GR_Rial As System.Windows.Forms.GroupBox
    Friend WithEvents cmdKartex As System.Windows.Forms.Button
    Friend WithEvents lblAlarm As System.Windows.Forms.Label
    Friend WithEvents lblHad As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TXT_Fild_1 As ESH.Tools.Textbox
    Friend WithEvents lbl_Fild_1 As System.Windows.Forms.Label
    Friend WithEvents TXT_Fild_2 As ESH.Tools.Textbox
    Friend WithEvents lbl_Fild_2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_Takhfif As ESH.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Price_Jame2 As ESH.Tools.Z_Price
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
