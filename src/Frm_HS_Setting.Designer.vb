<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Setting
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.L_130 = New System.Windows.Forms.Label()
        Me.NotTaraz = New System.Windows.Forms.Button()
        Me.L_120 = New System.Windows.Forms.Label()
        Me.zUser_Karbar = New System.Windows.Forms.Button()
        Me.L_114 = New System.Windows.Forms.Label()
        Me.zUser_Hesabdar = New System.Windows.Forms.Button()
        Me.L_113 = New System.Windows.Forms.Label()
        Me.zUser_ModirMaly = New System.Windows.Forms.Button()
        Me.L_111 = New System.Windows.Forms.Label()
        Me.zUser_Admin = New System.Windows.Forms.Button()
        Me.L_103 = New System.Windows.Forms.Label()
        Me.zHoghogh = New System.Windows.Forms.Button()
        Me.L_105 = New System.Windows.Forms.Label()
        Me.zKhadamat = New System.Windows.Forms.Button()
        Me.L_110 = New System.Windows.Forms.Label()
        Me.zAnbar = New System.Windows.Forms.Button()
        Me.L_14 = New System.Windows.Forms.Label()
        Me.zKhazaneh = New System.Windows.Forms.Button()
        Me.L_13 = New System.Windows.Forms.Label()
        Me.zMaly = New System.Windows.Forms.Button()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.zn_Hs_Daem = New System.Windows.Forms.Button()
        Me.L_10 = New System.Windows.Forms.Label()
        Me.zn_Hs_Ghatie = New System.Windows.Forms.Button()
        Me.L_5 = New System.Windows.Forms.Label()
        Me.zn_Hs_Movaghat = New System.Windows.Forms.Button()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.zn_Hs_Shakhsi = New System.Windows.Forms.Button()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.RectangleShape3 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Eft = New ESH.Tools.Textbox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_Ekht = New ESH.Tools.Textbox()
        Me.Checkbox1 = New ESH.Tools.Checkbox()
        Me.Checkbox2 = New ESH.Tools.Checkbox()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(813, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بانك اطلاعاتي ذخيره" & _
                " مي شوند")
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
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 425)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(923, 354)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.L_130)
        Me.TabPage5.Controls.Add(Me.NotTaraz)
        Me.TabPage5.Controls.Add(Me.L_120)
        Me.TabPage5.Controls.Add(Me.zUser_Karbar)
        Me.TabPage5.Controls.Add(Me.L_114)
        Me.TabPage5.Controls.Add(Me.zUser_Hesabdar)
        Me.TabPage5.Controls.Add(Me.L_113)
        Me.TabPage5.Controls.Add(Me.zUser_ModirMaly)
        Me.TabPage5.Controls.Add(Me.L_111)
        Me.TabPage5.Controls.Add(Me.zUser_Admin)
        Me.TabPage5.Controls.Add(Me.L_103)
        Me.TabPage5.Controls.Add(Me.zHoghogh)
        Me.TabPage5.Controls.Add(Me.L_105)
        Me.TabPage5.Controls.Add(Me.zKhadamat)
        Me.TabPage5.Controls.Add(Me.L_110)
        Me.TabPage5.Controls.Add(Me.zAnbar)
        Me.TabPage5.Controls.Add(Me.L_14)
        Me.TabPage5.Controls.Add(Me.zKhazaneh)
        Me.TabPage5.Controls.Add(Me.L_13)
        Me.TabPage5.Controls.Add(Me.zMaly)
        Me.TabPage5.Controls.Add(Me.L_3)
        Me.TabPage5.Controls.Add(Me.zn_Hs_Daem)
        Me.TabPage5.Controls.Add(Me.L_10)
        Me.TabPage5.Controls.Add(Me.zn_Hs_Ghatie)
        Me.TabPage5.Controls.Add(Me.L_5)
        Me.TabPage5.Controls.Add(Me.zn_Hs_Movaghat)
        Me.TabPage5.Controls.Add(Me.L_1)
        Me.TabPage5.Controls.Add(Me.zn_Hs_Shakhsi)
        Me.TabPage5.Controls.Add(Me.ShapeContainer1)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(915, 312)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "تنظيمات رنگ در اسناد"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(549, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 29)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "منبع"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(183, 10)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(94, 29)
        Me.Label46.TabIndex = 62
        Me.Label46.Text = "سطح كاربري"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_130
        '
        Me.L_130.AutoSize = True
        Me.L_130.BackColor = System.Drawing.Color.Transparent
        Me.L_130.Location = New System.Drawing.Point(694, 259)
        Me.L_130.Name = "L_130"
        Me.L_130.Size = New System.Drawing.Size(118, 29)
        Me.L_130.TabIndex = 59
        Me.L_130.Text = "سند مغايرت دار:"
        Me.L_130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NotTaraz
        '
        Me.NotTaraz.BackColor = System.Drawing.Color.Black
        Me.NotTaraz.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NotTaraz.ForeColor = System.Drawing.Color.Transparent
        Me.NotTaraz.Location = New System.Drawing.Point(654, 256)
        Me.NotTaraz.Name = "NotTaraz"
        Me.NotTaraz.Size = New System.Drawing.Size(34, 34)
        Me.NotTaraz.TabIndex = 58
        Me.NotTaraz.Tag = "..."
        Me.NotTaraz.Text = "..."
        Me.NotTaraz.UseVisualStyleBackColor = False
        '
        'L_120
        '
        Me.L_120.AutoSize = True
        Me.L_120.BackColor = System.Drawing.Color.Transparent
        Me.L_120.Location = New System.Drawing.Point(72, 207)
        Me.L_120.Name = "L_120"
        Me.L_120.Size = New System.Drawing.Size(119, 29)
        Me.L_120.TabIndex = 57
        Me.L_120.Text = "ثبت توسط كاربر:"
        Me.L_120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zUser_Karbar
        '
        Me.zUser_Karbar.BackColor = System.Drawing.Color.Black
        Me.zUser_Karbar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zUser_Karbar.ForeColor = System.Drawing.Color.Transparent
        Me.zUser_Karbar.Location = New System.Drawing.Point(32, 204)
        Me.zUser_Karbar.Name = "zUser_Karbar"
        Me.zUser_Karbar.Size = New System.Drawing.Size(34, 34)
        Me.zUser_Karbar.TabIndex = 56
        Me.zUser_Karbar.Tag = "..."
        Me.zUser_Karbar.Text = "..."
        Me.zUser_Karbar.UseVisualStyleBackColor = False
        '
        'L_114
        '
        Me.L_114.AutoSize = True
        Me.L_114.BackColor = System.Drawing.Color.Transparent
        Me.L_114.Location = New System.Drawing.Point(72, 155)
        Me.L_114.Name = "L_114"
        Me.L_114.Size = New System.Drawing.Size(138, 29)
        Me.L_114.TabIndex = 55
        Me.L_114.Text = "ثبت توسط حسابدار:"
        Me.L_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zUser_Hesabdar
        '
        Me.zUser_Hesabdar.BackColor = System.Drawing.Color.Black
        Me.zUser_Hesabdar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zUser_Hesabdar.ForeColor = System.Drawing.Color.Transparent
        Me.zUser_Hesabdar.Location = New System.Drawing.Point(32, 152)
        Me.zUser_Hesabdar.Name = "zUser_Hesabdar"
        Me.zUser_Hesabdar.Size = New System.Drawing.Size(34, 34)
        Me.zUser_Hesabdar.TabIndex = 54
        Me.zUser_Hesabdar.Tag = "..."
        Me.zUser_Hesabdar.Text = "..."
        Me.zUser_Hesabdar.UseVisualStyleBackColor = False
        '
        'L_113
        '
        Me.L_113.AutoSize = True
        Me.L_113.BackColor = System.Drawing.Color.Transparent
        Me.L_113.Location = New System.Drawing.Point(72, 103)
        Me.L_113.Name = "L_113"
        Me.L_113.Size = New System.Drawing.Size(149, 29)
        Me.L_113.TabIndex = 53
        Me.L_113.Text = "ثبت توسط مدير مالي:"
        Me.L_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zUser_ModirMaly
        '
        Me.zUser_ModirMaly.BackColor = System.Drawing.Color.Black
        Me.zUser_ModirMaly.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zUser_ModirMaly.ForeColor = System.Drawing.Color.Transparent
        Me.zUser_ModirMaly.Location = New System.Drawing.Point(32, 100)
        Me.zUser_ModirMaly.Name = "zUser_ModirMaly"
        Me.zUser_ModirMaly.Size = New System.Drawing.Size(34, 34)
        Me.zUser_ModirMaly.TabIndex = 52
        Me.zUser_ModirMaly.Tag = "..."
        Me.zUser_ModirMaly.Text = "..."
        Me.zUser_ModirMaly.UseVisualStyleBackColor = False
        '
        'L_111
        '
        Me.L_111.AutoSize = True
        Me.L_111.BackColor = System.Drawing.Color.Transparent
        Me.L_111.Location = New System.Drawing.Point(72, 51)
        Me.L_111.Name = "L_111"
        Me.L_111.Size = New System.Drawing.Size(167, 29)
        Me.L_111.TabIndex = 51
        Me.L_111.Text = "ثبت توسط مدير سيستم:"
        Me.L_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zUser_Admin
        '
        Me.zUser_Admin.BackColor = System.Drawing.Color.Black
        Me.zUser_Admin.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zUser_Admin.ForeColor = System.Drawing.Color.Transparent
        Me.zUser_Admin.Location = New System.Drawing.Point(32, 48)
        Me.zUser_Admin.Name = "zUser_Admin"
        Me.zUser_Admin.Size = New System.Drawing.Size(34, 34)
        Me.zUser_Admin.TabIndex = 50
        Me.zUser_Admin.Tag = "..."
        Me.zUser_Admin.Text = "..."
        Me.zUser_Admin.UseVisualStyleBackColor = False
        '
        'L_103
        '
        Me.L_103.AutoSize = True
        Me.L_103.BackColor = System.Drawing.Color.Transparent
        Me.L_103.Location = New System.Drawing.Point(385, 261)
        Me.L_103.Name = "L_103"
        Me.L_103.Size = New System.Drawing.Size(169, 29)
        Me.L_103.TabIndex = 49
        Me.L_103.Text = "ارسالي از حقوق و دستمزد"
        Me.L_103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zHoghogh
        '
        Me.zHoghogh.BackColor = System.Drawing.Color.Black
        Me.zHoghogh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zHoghogh.ForeColor = System.Drawing.Color.Transparent
        Me.zHoghogh.Location = New System.Drawing.Point(345, 258)
        Me.zHoghogh.Name = "zHoghogh"
        Me.zHoghogh.Size = New System.Drawing.Size(34, 34)
        Me.zHoghogh.TabIndex = 48
        Me.zHoghogh.Tag = "..."
        Me.zHoghogh.Text = "..."
        Me.zHoghogh.UseVisualStyleBackColor = False
        '
        'L_105
        '
        Me.L_105.AutoSize = True
        Me.L_105.BackColor = System.Drawing.Color.Transparent
        Me.L_105.Location = New System.Drawing.Point(385, 206)
        Me.L_105.Name = "L_105"
        Me.L_105.Size = New System.Drawing.Size(121, 29)
        Me.L_105.TabIndex = 47
        Me.L_105.Text = "ارسالي از خدمات:"
        Me.L_105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zKhadamat
        '
        Me.zKhadamat.BackColor = System.Drawing.Color.Black
        Me.zKhadamat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zKhadamat.ForeColor = System.Drawing.Color.Transparent
        Me.zKhadamat.Location = New System.Drawing.Point(345, 203)
        Me.zKhadamat.Name = "zKhadamat"
        Me.zKhadamat.Size = New System.Drawing.Size(34, 34)
        Me.zKhadamat.TabIndex = 46
        Me.zKhadamat.Tag = "..."
        Me.zKhadamat.Text = "..."
        Me.zKhadamat.UseVisualStyleBackColor = False
        '
        'L_110
        '
        Me.L_110.AutoSize = True
        Me.L_110.BackColor = System.Drawing.Color.Transparent
        Me.L_110.Location = New System.Drawing.Point(385, 155)
        Me.L_110.Name = "L_110"
        Me.L_110.Size = New System.Drawing.Size(97, 29)
        Me.L_110.TabIndex = 45
        Me.L_110.Text = "ارسالي از انبار:"
        Me.L_110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zAnbar
        '
        Me.zAnbar.BackColor = System.Drawing.Color.Black
        Me.zAnbar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zAnbar.ForeColor = System.Drawing.Color.Transparent
        Me.zAnbar.Location = New System.Drawing.Point(345, 152)
        Me.zAnbar.Name = "zAnbar"
        Me.zAnbar.Size = New System.Drawing.Size(34, 34)
        Me.zAnbar.TabIndex = 44
        Me.zAnbar.Tag = "..."
        Me.zAnbar.Text = "..."
        Me.zAnbar.UseVisualStyleBackColor = False
        '
        'L_14
        '
        Me.L_14.AutoSize = True
        Me.L_14.BackColor = System.Drawing.Color.Transparent
        Me.L_14.Location = New System.Drawing.Point(385, 104)
        Me.L_14.Name = "L_14"
        Me.L_14.Size = New System.Drawing.Size(108, 29)
        Me.L_14.TabIndex = 43
        Me.L_14.Text = "ارسالي از خرانه:"
        Me.L_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zKhazaneh
        '
        Me.zKhazaneh.BackColor = System.Drawing.Color.Black
        Me.zKhazaneh.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zKhazaneh.ForeColor = System.Drawing.Color.Transparent
        Me.zKhazaneh.Location = New System.Drawing.Point(345, 101)
        Me.zKhazaneh.Name = "zKhazaneh"
        Me.zKhazaneh.Size = New System.Drawing.Size(34, 34)
        Me.zKhazaneh.TabIndex = 42
        Me.zKhazaneh.Tag = "..."
        Me.zKhazaneh.Text = "..."
        Me.zKhazaneh.UseVisualStyleBackColor = False
        '
        'L_13
        '
        Me.L_13.AutoSize = True
        Me.L_13.BackColor = System.Drawing.Color.Transparent
        Me.L_13.Location = New System.Drawing.Point(385, 53)
        Me.L_13.Name = "L_13"
        Me.L_13.Size = New System.Drawing.Size(100, 29)
        Me.L_13.TabIndex = 41
        Me.L_13.Text = "ارسالي از مالي:"
        Me.L_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zMaly
        '
        Me.zMaly.BackColor = System.Drawing.Color.Black
        Me.zMaly.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zMaly.ForeColor = System.Drawing.Color.Transparent
        Me.zMaly.Location = New System.Drawing.Point(345, 50)
        Me.zMaly.Name = "zMaly"
        Me.zMaly.Size = New System.Drawing.Size(34, 34)
        Me.zMaly.TabIndex = 40
        Me.zMaly.Tag = "..."
        Me.zMaly.Text = "..."
        Me.zMaly.UseVisualStyleBackColor = False
        '
        'L_3
        '
        Me.L_3.AutoSize = True
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Location = New System.Drawing.Point(694, 204)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(74, 29)
        Me.L_3.TabIndex = 37
        Me.L_3.Text = "سند دائم:"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zn_Hs_Daem
        '
        Me.zn_Hs_Daem.BackColor = System.Drawing.Color.Black
        Me.zn_Hs_Daem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zn_Hs_Daem.ForeColor = System.Drawing.Color.Transparent
        Me.zn_Hs_Daem.Location = New System.Drawing.Point(654, 201)
        Me.zn_Hs_Daem.Name = "zn_Hs_Daem"
        Me.zn_Hs_Daem.Size = New System.Drawing.Size(34, 34)
        Me.zn_Hs_Daem.TabIndex = 36
        Me.zn_Hs_Daem.Tag = "..."
        Me.zn_Hs_Daem.Text = "..."
        Me.zn_Hs_Daem.UseVisualStyleBackColor = False
        '
        'L_10
        '
        Me.L_10.AutoSize = True
        Me.L_10.BackColor = System.Drawing.Color.Transparent
        Me.L_10.Location = New System.Drawing.Point(694, 152)
        Me.L_10.Name = "L_10"
        Me.L_10.Size = New System.Drawing.Size(83, 29)
        Me.L_10.TabIndex = 35
        Me.L_10.Text = "سند قطعي:"
        Me.L_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zn_Hs_Ghatie
        '
        Me.zn_Hs_Ghatie.BackColor = System.Drawing.Color.Black
        Me.zn_Hs_Ghatie.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zn_Hs_Ghatie.ForeColor = System.Drawing.Color.Transparent
        Me.zn_Hs_Ghatie.Location = New System.Drawing.Point(654, 149)
        Me.zn_Hs_Ghatie.Name = "zn_Hs_Ghatie"
        Me.zn_Hs_Ghatie.Size = New System.Drawing.Size(34, 34)
        Me.zn_Hs_Ghatie.TabIndex = 34
        Me.zn_Hs_Ghatie.Tag = "..."
        Me.zn_Hs_Ghatie.Text = "..."
        Me.zn_Hs_Ghatie.UseVisualStyleBackColor = False
        '
        'L_5
        '
        Me.L_5.AutoSize = True
        Me.L_5.BackColor = System.Drawing.Color.Transparent
        Me.L_5.Location = New System.Drawing.Point(694, 100)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(86, 29)
        Me.L_5.TabIndex = 33
        Me.L_5.Text = "سند موقت:"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zn_Hs_Movaghat
        '
        Me.zn_Hs_Movaghat.BackColor = System.Drawing.Color.Black
        Me.zn_Hs_Movaghat.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zn_Hs_Movaghat.ForeColor = System.Drawing.Color.Transparent
        Me.zn_Hs_Movaghat.Location = New System.Drawing.Point(654, 97)
        Me.zn_Hs_Movaghat.Name = "zn_Hs_Movaghat"
        Me.zn_Hs_Movaghat.Size = New System.Drawing.Size(34, 34)
        Me.zn_Hs_Movaghat.TabIndex = 32
        Me.zn_Hs_Movaghat.Tag = "..."
        Me.zn_Hs_Movaghat.Text = "..."
        Me.zn_Hs_Movaghat.UseVisualStyleBackColor = False
        '
        'L_1
        '
        Me.L_1.AutoSize = True
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Location = New System.Drawing.Point(694, 48)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(146, 29)
        Me.L_1.TabIndex = 31
        Me.L_1.Text = "سند ياداشت شخصي:"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'zn_Hs_Shakhsi
        '
        Me.zn_Hs_Shakhsi.BackColor = System.Drawing.Color.Black
        Me.zn_Hs_Shakhsi.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.zn_Hs_Shakhsi.ForeColor = System.Drawing.Color.Transparent
        Me.zn_Hs_Shakhsi.Location = New System.Drawing.Point(654, 45)
        Me.zn_Hs_Shakhsi.Name = "zn_Hs_Shakhsi"
        Me.zn_Hs_Shakhsi.Size = New System.Drawing.Size(34, 34)
        Me.zn_Hs_Shakhsi.TabIndex = 30
        Me.zn_Hs_Shakhsi.Tag = "..."
        Me.zn_Hs_Shakhsi.Text = "..."
        Me.zn_Hs_Shakhsi.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape3, Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(915, 312)
        Me.ShapeContainer1.TabIndex = 60
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape3
        '
        Me.RectangleShape3.CornerRadius = 5
        Me.RectangleShape3.Location = New System.Drawing.Point(629, 32)
        Me.RectangleShape3.Name = "RectangleShape3"
        Me.RectangleShape3.Size = New System.Drawing.Size(268, 266)
        '
        'RectangleShape2
        '
        Me.RectangleShape2.CornerRadius = 5
        Me.RectangleShape2.Location = New System.Drawing.Point(17, 33)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(268, 266)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.CornerRadius = 5
        Me.RectangleShape1.Location = New System.Drawing.Point(323, 33)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(268, 266)
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(801, 10)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(65, 29)
        Me.Label45.TabIndex = 61
        Me.Label45.Text = "نوع سند"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txt_Eft)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txt_Ekht)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(915, 312)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "افتتاحیه و اختتامیه"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.Crimson
        Me.Label3.Location = New System.Drawing.Point(321, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(273, 58)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "تذکر: شماره اسناد با ""کاما"" یا "","" جدا شود" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "مثال: 1,2,10,25"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label2.Location = New System.Drawing.Point(273, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(369, 29)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "شماره اسناد را برای استفاده در تراز 6 و 8 ستونی وارد کنید"
        '
        'txt_Eft
        '
        Me.txt_Eft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Eft.IS_NextFocus = True
        Me.txt_Eft.IS_No_Clear = False
        Me.txt_Eft.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_Eft.IS_Validate = False
        Me.txt_Eft.Location = New System.Drawing.Point(54, 73)
        Me.txt_Eft.MaxLength = 100
        Me.txt_Eft.Name = "txt_Eft"
        Me.txt_Eft.Size = New System.Drawing.Size(660, 36)
        Me.txt_Eft.TabIndex = 5
        Me.txt_Eft.Value = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(720, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(141, 29)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "شماره اسناد افتتاحیه:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(720, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 29)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "شماره اسناد اختتامیه:"
        '
        'txt_Ekht
        '
        Me.txt_Ekht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Ekht.IS_NextFocus = True
        Me.txt_Ekht.IS_No_Clear = False
        Me.txt_Ekht.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.txt_Ekht.IS_Validate = False
        Me.txt_Ekht.Location = New System.Drawing.Point(54, 125)
        Me.txt_Ekht.MaxLength = 100
        Me.txt_Ekht.Name = "txt_Ekht"
        Me.txt_Ekht.Size = New System.Drawing.Size(660, 36)
        Me.txt_Ekht.TabIndex = 7
        Me.txt_Ekht.Value = ""
        '
        'Checkbox1
        '
        Me.Checkbox1.AutoSize = True
        Me.Checkbox1.IS_NextFocus = True
        Me.Checkbox1.Location = New System.Drawing.Point(684, 20)
        Me.Checkbox1.Name = "Checkbox1"
        Me.Checkbox1.Size = New System.Drawing.Size(251, 33)
        Me.Checkbox1.TabIndex = 0
        Me.Checkbox1.Text = "فعال بودن برگه در اسناد حسابداری"
        Me.Checkbox1.UseVisualStyleBackColor = True
        '
        'Checkbox2
        '
        Me.Checkbox2.AutoSize = True
        Me.Checkbox2.IS_NextFocus = True
        Me.Checkbox2.Location = New System.Drawing.Point(12, 20)
        Me.Checkbox2.Name = "Checkbox2"
        Me.Checkbox2.Size = New System.Drawing.Size(209, 33)
        Me.Checkbox2.TabIndex = 3
        Me.Checkbox2.Text = "اصلاح اسناد به صورت لیستی"
        Me.Checkbox2.UseVisualStyleBackColor = True
        '
        'Frm_HS_Setting
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(946, 505)
        Me.Controls.Add(Me.Checkbox2)
        Me.Controls.Add(Me.Checkbox1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_HS_Setting"
        Me.Text = "تنظيمات حسابداري"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents L_130 As System.Windows.Forms.Label
    Friend WithEvents NotTaraz As System.Windows.Forms.Button
    Friend WithEvents L_120 As System.Windows.Forms.Label
    Friend WithEvents zUser_Karbar As System.Windows.Forms.Button
    Friend WithEvents L_114 As System.Windows.Forms.Label
    Friend WithEvents zUser_Hesabdar As System.Windows.Forms.Button
    Friend WithEvents L_113 As System.Windows.Forms.Label
    Friend WithEvents zUser_ModirMaly As System.Windows.Forms.Button
    Friend WithEvents L_111 As System.Windows.Forms.Label
    Friend WithEvents zUser_Admin As System.Windows.Forms.Button
    Friend WithEvents L_103 As System.Windows.Forms.Label
    Friend WithEvents zHoghogh As System.Windows.Forms.Button
    Friend WithEvents L_105 As System.Windows.Forms.Label
    Friend WithEvents zKhadamat As System.Windows.Forms.Button
    Friend WithEvents L_110 As System.Windows.Forms.Label
    Friend WithEvents zAnbar As System.Windows.Forms.Button
    Friend WithEvents L_14 As System.Windows.Forms.Label
    Friend WithEvents zKhazaneh As System.Windows.Forms.Button
    Friend WithEvents L_13 As System.Windows.Forms.Label
    Friend WithEvents zMaly As System.Windows.Forms.Button
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents zn_Hs_Daem As System.Windows.Forms.Button
    Friend WithEvents L_10 As System.Windows.Forms.Label
    Friend WithEvents zn_Hs_Ghatie As System.Windows.Forms.Button
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents zn_Hs_Movaghat As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents zn_Hs_Shakhsi As System.Windows.Forms.Button
    Private WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents Checkbox1 As ESH.Tools.Checkbox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txt_Eft As ESH.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Ekht As ESH.Tools.Textbox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Checkbox2 As ESH.Tools.Checkbox
End Class
