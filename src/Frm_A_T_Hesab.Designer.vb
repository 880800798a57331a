<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_T_Hesab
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
        Me.CmdExit = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.txtName = New ESH.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New ESH.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TBC = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbNoe = New ESH.Tools.ComboBox
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab1 = New Sarresid.Z_Hesab
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab2 = New Sarresid.Z_Hesab
        Me.Z_Sarfasl3 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab3 = New Sarresid.Z_Hesab
        Me.Z_Sarfasl4 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab4 = New Sarresid.Z_Hesab
        Me.Z_Sarfasl5 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab5 = New Sarresid.Z_Hesab
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TBC2 = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl6 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab6 = New Sarresid.Z_Hesab
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl7 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab7 = New Sarresid.Z_Hesab
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TBC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TBC2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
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
        Me.Label2.Location = New System.Drawing.Point(400, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "عنوان طبقه:"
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
        Me.txtName.Location = New System.Drawing.Point(13, 30)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(381, 36)
        Me.txtName.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(616, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(70, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد طبقه:"
        '
        'txtCode
        '
        Me.txtCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCode.Location = New System.Drawing.Point(503, 30)
        Me.txtCode.MaxLength = 4
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(108, 36)
        Me.txtCode.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 512)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 68)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TBC)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 118)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 195)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ارتباط با حسابداري"
        '
        'TBC
        '
        Me.TBC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBC.Controls.Add(Me.TabPage1)
        Me.TBC.Controls.Add(Me.TabPage2)
        Me.TBC.Controls.Add(Me.TabPage3)
        Me.TBC.Controls.Add(Me.TabPage4)
        Me.TBC.Controls.Add(Me.TabPage5)
        Me.TBC.Location = New System.Drawing.Point(6, 35)
        Me.TBC.Name = "TBC"
        Me.TBC.RightToLeftLayout = True
        Me.TBC.SelectedIndex = 0
        Me.TBC.Size = New System.Drawing.Size(660, 149)
        Me.TBC.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Z_Sarfasl1)
        Me.TabPage1.Controls.Add(Me.Z_Hesab1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(652, 107)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "موجودي"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Sarfasl2)
        Me.TabPage2.Controls.Add(Me.Z_Hesab2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(652, 107)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "درآمد فروش"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Z_Sarfasl3)
        Me.TabPage3.Controls.Add(Me.Z_Hesab3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(652, 107)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "هزينه بهاي تمام شده"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Z_Sarfasl4)
        Me.TabPage4.Controls.Add(Me.Z_Hesab4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(652, 107)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "كالاي اماني ديگران نزد ما"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Z_Sarfasl5)
        Me.TabPage5.Controls.Add(Me.Z_Hesab5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(652, 107)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "كالاي اماني ما نزد ديگران"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(553, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "روش قيمت گذاري:"
        '
        'cmbNoe
        '
        Me.cmbNoe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNoe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoe.FormattingEnabled = True
        Me.cmbNoe.Items.AddRange(New Object() {"ميانگين", "FIFO", "LIFO"})
        Me.cmbNoe.Location = New System.Drawing.Point(347, 82)
        Me.cmbNoe.Name = "cmbNoe"
        Me.cmbNoe.Size = New System.Drawing.Size(200, 37)
        Me.cmbNoe.TabIndex = 5
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl1.TabIndex = 1
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.Z_Sarfasl1.z_ID = CType(0, Long)
        Me.Z_Sarfasl1.z_IsCode_H = True
        Me.Z_Sarfasl1.z_obj_Hesab = Me.Z_Hesab1
        '
        'Z_Hesab1
        '
        Me.Z_Hesab1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab1.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl2.TabIndex = 1
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.Z_Sarfasl2.z_ID = CType(0, Long)
        Me.Z_Sarfasl2.z_IsCode_H = True
        Me.Z_Sarfasl2.z_obj_Hesab = Me.Z_Hesab2
        '
        'Z_Hesab2
        '
        Me.Z_Hesab2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab2.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab2.TabIndex = 0
        Me.Z_Hesab2.z_Caption = "كد حساب:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'Z_Sarfasl3
        '
        Me.Z_Sarfasl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl3.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl3.Name = "Z_Sarfasl3"
        Me.Z_Sarfasl3.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl3.TabIndex = 1
        Me.Z_Sarfasl3.z_Caption = "سرفصل:"
        Me.Z_Sarfasl3.z_ID = CType(0, Long)
        Me.Z_Sarfasl3.z_IsCode_H = True
        Me.Z_Sarfasl3.z_obj_Hesab = Me.Z_Hesab3
        '
        'Z_Hesab3
        '
        Me.Z_Hesab3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab3.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab3.Name = "Z_Hesab3"
        Me.Z_Hesab3.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab3.TabIndex = 0
        Me.Z_Hesab3.z_Caption = "كد حساب:"
        Me.Z_Hesab3.z_ID = ""
        Me.Z_Hesab3.z_IS_EndSelect = True
        '
        'Z_Sarfasl4
        '
        Me.Z_Sarfasl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl4.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl4.Name = "Z_Sarfasl4"
        Me.Z_Sarfasl4.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl4.TabIndex = 1
        Me.Z_Sarfasl4.z_Caption = "سرفصل:"
        Me.Z_Sarfasl4.z_ID = CType(0, Long)
        Me.Z_Sarfasl4.z_IsCode_H = True
        Me.Z_Sarfasl4.z_obj_Hesab = Me.Z_Hesab4
        '
        'Z_Hesab4
        '
        Me.Z_Hesab4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab4.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab4.Name = "Z_Hesab4"
        Me.Z_Hesab4.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab4.TabIndex = 0
        Me.Z_Hesab4.z_Caption = "كد حساب:"
        Me.Z_Hesab4.z_ID = ""
        Me.Z_Hesab4.z_IS_EndSelect = True
        '
        'Z_Sarfasl5
        '
        Me.Z_Sarfasl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl5.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl5.Name = "Z_Sarfasl5"
        Me.Z_Sarfasl5.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl5.TabIndex = 1
        Me.Z_Sarfasl5.z_Caption = "سرفصل:"
        Me.Z_Sarfasl5.z_ID = CType(0, Long)
        Me.Z_Sarfasl5.z_IsCode_H = True
        Me.Z_Sarfasl5.z_obj_Hesab = Me.Z_Hesab5
        '
        'Z_Hesab5
        '
        Me.Z_Hesab5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab5.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab5.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab5.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab5.Name = "Z_Hesab5"
        Me.Z_Hesab5.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab5.TabIndex = 0
        Me.Z_Hesab5.z_Caption = "كد حساب:"
        Me.Z_Hesab5.z_ID = ""
        Me.Z_Hesab5.z_IS_EndSelect = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TBC2)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 314)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 195)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ارتباط با حسابداري"
        '
        'TBC2
        '
        Me.TBC2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBC2.Controls.Add(Me.TabPage6)
        Me.TBC2.Controls.Add(Me.TabPage7)
        Me.TBC2.Location = New System.Drawing.Point(6, 35)
        Me.TBC2.Name = "TBC2"
        Me.TBC2.RightToLeftLayout = True
        Me.TBC2.SelectedIndex = 0
        Me.TBC2.Size = New System.Drawing.Size(660, 149)
        Me.TBC2.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Z_Sarfasl6)
        Me.TabPage6.Controls.Add(Me.Z_Hesab6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 38)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(652, 107)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "برگشت از خرید"
        '
        'Z_Sarfasl6
        '
        Me.Z_Sarfasl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl6.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl6.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl6.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl6.Name = "Z_Sarfasl6"
        Me.Z_Sarfasl6.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl6.TabIndex = 1
        Me.Z_Sarfasl6.z_Caption = "سرفصل:"
        Me.Z_Sarfasl6.z_ID = CType(0, Long)
        Me.Z_Sarfasl6.z_IsCode_H = True
        Me.Z_Sarfasl6.z_obj_Hesab = Me.Z_Hesab6
        '
        'Z_Hesab6
        '
        Me.Z_Hesab6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab6.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab6.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab6.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab6.Name = "Z_Hesab6"
        Me.Z_Hesab6.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab6.TabIndex = 0
        Me.Z_Hesab6.z_Caption = "كد حساب:"
        Me.Z_Hesab6.z_ID = ""
        Me.Z_Hesab6.z_IS_EndSelect = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Z_Sarfasl7)
        Me.TabPage7.Controls.Add(Me.Z_Hesab7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 38)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(652, 107)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "برگشت از فروش"
        '
        'Z_Sarfasl7
        '
        Me.Z_Sarfasl7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl7.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl7.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl7.Location = New System.Drawing.Point(298, 59)
        Me.Z_Sarfasl7.Name = "Z_Sarfasl7"
        Me.Z_Sarfasl7.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl7.TabIndex = 1
        Me.Z_Sarfasl7.z_Caption = "سرفصل:"
        Me.Z_Sarfasl7.z_ID = CType(0, Long)
        Me.Z_Sarfasl7.z_IsCode_H = True
        Me.Z_Sarfasl7.z_obj_Hesab = Me.Z_Hesab7
        '
        'Z_Hesab7
        '
        Me.Z_Hesab7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Hesab7.BackColor = System.Drawing.Color.Transparent
        Me.Z_Hesab7.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Hesab7.Location = New System.Drawing.Point(6, 12)
        Me.Z_Hesab7.Name = "Z_Hesab7"
        Me.Z_Hesab7.Size = New System.Drawing.Size(628, 41)
        Me.Z_Hesab7.TabIndex = 0
        Me.Z_Hesab7.z_Caption = "كد حساب:"
        Me.Z_Hesab7.z_ID = ""
        Me.Z_Hesab7.z_IS_EndSelect = True
        '
        'Frm_A_T_Hesab
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(698, 592)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbNoe)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.Name = "Frm_A_T_Hesab"
        Me.Text = "تعريف طبقه بندي حسابهاي مرتبط با انبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TBC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.TBC2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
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
    Friend WithEvents TBC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl1 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab1 As Sarresid.Z_Hesab
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl2 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab2 As Sarresid.Z_Hesab
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl3 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab3 As Sarresid.Z_Hesab
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl4 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab4 As Sarresid.Z_Hesab
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbNoe As ESH.Tools.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl5 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab5 As Sarresid.Z_Hesab
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TBC2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl6 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab6 As Sarresid.Z_Hesab
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl7 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab7 As Sarresid.Z_Hesab

End Class
