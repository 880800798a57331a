<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_KH_Khadamat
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Z_Date1 = New Z_Date()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSN = New ESH.Tools.Textbox()
        Me.Z_SH_Shobe = New Z_SH()
        Me.GRP = New System.Windows.Forms.GroupBox()
        Me.Z_S_Hesab = New Z_Hesab()
        Me.Z_S_Sarfasl = New Z_Sarfasl()
        Me.Z_S_Project = New Z_Select()
        Me.Z_S_Hazine = New Z_Select()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtName = New ESH.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTavasot = New ESH.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtTel = New ESH.Tools.Textbox()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUser = New ESH.Tools.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Price_Kala = New ESH.Tools.Z_Price()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Price_Takhfif = New ESH.Tools.Z_Price()
        Me.CHB_Mal = New ESH.Tools.Checkbox()
        Me.Price_Mal = New ESH.Tools.Z_Price()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Price_Mandeh = New ESH.Tools.Z_Price()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdSNew = New System.Windows.Forms.Button()
        Me.CmdSEdit = New System.Windows.Forms.Button()
        Me.CmdSDelete = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.GRP.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(888, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Text = "شماره فاكتور:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.Location = New System.Drawing.Point(795, 8)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(90, 36)
        Me.txtCode.TabIndex = 1
        Me.txtCode.MaxLength = 9
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(693, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Text = "تاريخ فاكتور:"
        '
        'Z_Date1
        '
        Me.Z_Date1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date1.Location = New System.Drawing.Point(535, 8)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(155, 36)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(480, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Text = "سريال:"
        '
        'txtSN
        '
        Me.txtSN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSN.Location = New System.Drawing.Point(330, 8)
        Me.txtSN.Name = "txtSN"
        Me.txtSN.Size = New System.Drawing.Size(145, 36)
        Me.txtSN.TabIndex = 5
        Me.txtSN.MaxLength = 12
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(10, 8)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(279, 36)
        Me.Z_SH_Shobe.TabIndex = 6
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Z_SH.Ze_Noe_Main.zn_S_Shobe
        '
        'GRP
        '
        Me.GRP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GRP.Location = New System.Drawing.Point(10, 50)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(975, 75)
        Me.GRP.TabIndex = 7
        Me.GRP.Controls.Add(Me.Z_S_Hesab)
        Me.GRP.Controls.Add(Me.Z_S_Sarfasl)
        Me.GRP.Controls.Add(Me.Z_S_Project)
        Me.GRP.Controls.Add(Me.Z_S_Hazine)
        Me.GRP.TabStop = False
        Me.GRP.Text = "ارتباط حسابداري"
        '
        'Z_S_Hesab
        '
        Me.Z_S_Hesab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Hesab.Location = New System.Drawing.Point(593, 29)
        Me.Z_S_Hesab.Name = "Z_S_Hesab"
        Me.Z_S_Hesab.Size = New System.Drawing.Size(373, 36)
        Me.Z_S_Hesab.TabIndex = 0
        Me.Z_S_Hesab.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hesab.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hesab.z_Auto_Complete = True
        Me.Z_S_Hesab.z_Caption = "كد حساب:"
        Me.Z_S_Hesab.z_ID = ""
        Me.Z_S_Hesab.z_IS_EndSelect = True
        '
        'Z_S_Sarfasl
        '
        Me.Z_S_Sarfasl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Sarfasl.Location = New System.Drawing.Point(319, 29)
        Me.Z_S_Sarfasl.Name = "Z_S_Sarfasl"
        Me.Z_S_Sarfasl.Size = New System.Drawing.Size(272, 36)
        Me.Z_S_Sarfasl.TabIndex = 1
        Me.Z_S_Sarfasl.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Sarfasl.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Sarfasl.z_Caption = "سرفصل:"
        Me.Z_S_Sarfasl.z_ID = CType(0, Long)
        Me.Z_S_Sarfasl.z_IsCode_H = True
        Me.Z_S_Sarfasl.z_obj_Hesab = Me.Z_S_Hesab
        '
        'Z_S_Project
        '
        Me.Z_S_Project.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Project.Location = New System.Drawing.Point(181, 29)
        Me.Z_S_Project.Name = "Z_S_Project"
        Me.Z_S_Project.Size = New System.Drawing.Size(135, 36)
        Me.Z_S_Project.TabIndex = 2
        Me.Z_S_Project.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Project.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Project.z_Caption = "پروژه:"
        Me.Z_S_Project.z_Filde_Name = "H_Project"
        Me.Z_S_Project.z_Form_Name = "H_Project"
        Me.Z_S_Project.z_ID = ""
        Me.Z_S_Project.z_ID_Name = "Code_Pr"
        Me.Z_S_Project.z_Name_Name = "Name_Pr"
        Me.Z_S_Project.z_SQL_Select = "Code_Pr as [كد پروژه],Name_Pr as [نام پروژه]"
        '
        'Z_S_Hazine
        '
        Me.Z_S_Hazine.Location = New System.Drawing.Point(6, 29)
        Me.Z_S_Hazine.Name = "Z_S_Hazine"
        Me.Z_S_Hazine.Size = New System.Drawing.Size(171, 36)
        Me.Z_S_Hazine.TabIndex = 3
        Me.Z_S_Hazine.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Hazine.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Hazine.z_Caption = "مركز هزينه:"
        Me.Z_S_Hazine.z_Filde_Name = "H_Hazineh"
        Me.Z_S_Hazine.z_Form_Name = "H_Hazineh"
        Me.Z_S_Hazine.z_ID = ""
        Me.Z_S_Hazine.z_ID_Name = "Code_Hz"
        Me.Z_S_Hazine.z_Name_Name = "Name_Hz"
        Me.Z_S_Hazine.z_SQL_Select = "Code_Hz as [كد هزينه],Name_Hz as [نام مركز هزينه]"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 128)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(975, 70)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.TxtName)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtTavasot)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtTel)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "مشخصات خريدار"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(930, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 0
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Text = "نام:"
        '
        'TxtName
        '
        Me.TxtName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtName.Location = New System.Drawing.Point(700, 28)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.Size = New System.Drawing.Size(225, 36)
        Me.TxtName.TabIndex = 1
        Me.TxtName.MaxLength = 50
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(640, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 2
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Text = "توسط:"
        '
        'txtTavasot
        '
        Me.txtTavasot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTavasot.Location = New System.Drawing.Point(400, 28)
        Me.txtTavasot.Name = "txtTavasot"
        Me.txtTavasot.Size = New System.Drawing.Size(235, 36)
        Me.txtTavasot.TabIndex = 3
        Me.txtTavasot.MaxLength = 50
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(345, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 4
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Text = "تلفن:"
        '
        'txtTel
        '
        Me.txtTel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTel.Location = New System.Drawing.Point(180, 28)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(160, 36)
        Me.txtTel.TabIndex = 5
        Me.txtTel.MaxLength = 11
        '
        'DGW
        '
        Me.DGW.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGW.Location = New System.Drawing.Point(10, 205)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(975, 270)
        Me.DGW.TabIndex = 9
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.MultiSelect = False
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.ReadOnly = True
        Me.DGW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(905, 484)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 10
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Text = "توضيحات:"
        '
        'txtSharh
        '
        Me.txtSharh.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSharh.Location = New System.Drawing.Point(300, 480)
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(600, 36)
        Me.txtSharh.TabIndex = 11
        Me.txtSharh.MaxLength = 100
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.Location = New System.Drawing.Point(890, 522)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 12
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Text = "قفل كاربري:"
        '
        'cmbUser
        '
        Me.cmbUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUser.Location = New System.Drawing.Point(700, 518)
        Me.cmbUser.Name = "cmbUser"
        Me.cmbUser.Size = New System.Drawing.Size(185, 37)
        Me.cmbUser.TabIndex = 13
        Me.cmbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(150, 484)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 14
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label8.Text = "جمع خدمات:"
        '
        'Price_Kala
        '
        Me.Price_Kala.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Kala.Location = New System.Drawing.Point(10, 480)
        Me.Price_Kala.Name = "Price_Kala"
        Me.Price_Kala.Size = New System.Drawing.Size(136, 35)
        Me.Price_Kala.TabIndex = 15
        Me.Price_Kala.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Kala.z_RedOnly = True
        Me.Price_Kala.ForeColor = System.Drawing.Color.Blue
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.Location = New System.Drawing.Point(150, 522)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 16
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Text = "تخفيف:"
        '
        'Price_Takhfif
        '
        Me.Price_Takhfif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Takhfif.Location = New System.Drawing.Point(10, 518)
        Me.Price_Takhfif.Name = "Price_Takhfif"
        Me.Price_Takhfif.Size = New System.Drawing.Size(136, 35)
        Me.Price_Takhfif.TabIndex = 17
        Me.Price_Takhfif.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Takhfif.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Takhfif.z_RedOnly = False
        '
        'CHB_Mal
        '
        Me.CHB_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CHB_Mal.Location = New System.Drawing.Point(150, 558)
        Me.CHB_Mal.Name = "CHB_Mal"
        Me.CHB_Mal.TabIndex = 18
        Me.CHB_Mal.AutoSize = True
        Me.CHB_Mal.ForeColor = System.Drawing.Color.Maroon
        Me.CHB_Mal.Text = "ارزش افزوده"
        '
        'Price_Mal
        '
        Me.Price_Mal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mal.Location = New System.Drawing.Point(10, 556)
        Me.Price_Mal.Name = "Price_Mal"
        Me.Price_Mal.Size = New System.Drawing.Size(136, 35)
        Me.Price_Mal.TabIndex = 19
        Me.Price_Mal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mal.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mal.z_RedOnly = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(150, 598)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 20
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Text = "قابل پرداخت:"
        '
        'Price_Mandeh
        '
        Me.Price_Mandeh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Price_Mandeh.Location = New System.Drawing.Point(10, 594)
        Me.Price_Mandeh.Name = "Price_Mandeh"
        Me.Price_Mandeh.Size = New System.Drawing.Size(136, 35)
        Me.Price_Mandeh.TabIndex = 21
        Me.Price_Mandeh.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Price_Mandeh.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Price_Mandeh.z_RedOnly = True
        Me.Price_Mandeh.ForeColor = System.Drawing.Color.Red
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(300, 585)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(685, 68)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdSNew)
        Me.GroupBox1.Controls.Add(Me.CmdSEdit)
        Me.GroupBox1.Controls.Add(Me.CmdSDelete)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdPrint)
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.Location = New System.Drawing.Point(579, 22)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Text = "ذخيره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdSNew
        '
        Me.CmdSNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSNew.Location = New System.Drawing.Point(473, 22)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(100, 35)
        Me.CmdSNew.TabIndex = 1
        Me.CmdSNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Text = "ثبت جديد"
        Me.ToltHelp.SetToolTip(Me.CmdSNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'CmdSEdit
        '
        Me.CmdSEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSEdit.Location = New System.Drawing.Point(367, 22)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(100, 35)
        Me.CmdSEdit.TabIndex = 2
        Me.CmdSEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSEdit, "(Enter)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح ثبت انتخاب شده")
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSDelete.Location = New System.Drawing.Point(261, 22)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(100, 35)
        Me.CmdSDelete.TabIndex = 3
        Me.CmdSDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.ToltHelp.SetToolTip(Me.CmdSDelete, "(Delete)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف ثبت انتخاب شده")
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(7, 22)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(113, 22)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(100, 35)
        Me.cmdPrint.TabIndex = 5
        Me.cmdPrint.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Text = "چاپ"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'Frm_KH_Khadamat
        '
        Me.BackColor = Sarresid.MdlsGraphic.G_Form_BackColor
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(994, 660)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Price_Mandeh)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Price_Mal)
        Me.Controls.Add(Me.CHB_Mal)
        Me.Controls.Add(Me.Price_Takhfif)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Price_Kala)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbUser)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSharh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.Z_SH_Shobe)
        Me.Controls.Add(Me.txtSN)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Z_Date1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_KH_Khadamat"
        Me.Text = "فاكتور خدمات"
        Me.GRP.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Z_Date
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSN As ESH.Tools.Textbox
    Friend WithEvents Z_SH_Shobe As Z_SH
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents Z_S_Hesab As Z_Hesab
    Friend WithEvents Z_S_Sarfasl As Z_Sarfasl
    Friend WithEvents Z_S_Project As Z_Select
    Friend WithEvents Z_S_Hazine As Z_Select
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtName As ESH.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTavasot As ESH.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTel As ESH.Tools.Textbox
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUser As ESH.Tools.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Price_Kala As ESH.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Price_Takhfif As ESH.Tools.Z_Price
    Friend WithEvents CHB_Mal As ESH.Tools.Checkbox
    Friend WithEvents Price_Mal As ESH.Tools.Z_Price
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Price_Mandeh As ESH.Tools.Z_Price
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents CmdSDelete As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
End Class
