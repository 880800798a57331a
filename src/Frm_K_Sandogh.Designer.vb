<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_Sandogh
    Inherits RALVELIN.Tools.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.TextBox2 = New RALVELIN.Tools.Textbox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New RALVELIN.Tools.Textbox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Z_SH_Shobe = New Sarresid.Z_SH
        Me.TextBox3 = New RALVELIN.Tools.Textbox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TBC = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab1 = New Sarresid.Z_Hesab
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab2 = New Sarresid.Z_Hesab
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl3 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab3 = New Sarresid.Z_Hesab
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Z_Sarfasl4 = New Sarresid.Z_Sarfasl
        Me.Z_Hesab4 = New Sarresid.Z_Hesab
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Z_Price2 = New RALVELIN.Tools.Z_Price
        Me.Z_Price1 = New RALVELIN.Tools.Z_Price
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CHB_BGN = New RALVELIN.Tools.Checkbox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TBC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(315, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "عنوان صندوق:"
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر " & _
                "روي بانك اطلاعاتي ذخيره مي شوند")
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
        'TextBox2
        '
        Me.TextBox2.IS_NextFocus = True
        Me.TextBox2.IS_No_Clear = False
        Me.TextBox2.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.TextBox2.IS_Validate = False
        Me.TextBox2.Location = New System.Drawing.Point(16, 45)
        Me.TextBox2.MaxLength = 20
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(293, 36)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Value = ""
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(562, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(86, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد صندوق:"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.IS_NextFocus = True
        Me.TextBox1.IS_No_Clear = False
        Me.TextBox1.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.TextBox1.IS_Validate = False
        Me.TextBox1.Location = New System.Drawing.Point(419, 45)
        Me.TextBox1.MaxLength = 7
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(141, 36)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Value = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Z_SH_Shobe)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 471)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 68)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Z_SH_Shobe
        '
        Me.Z_SH_Shobe.BackColor = System.Drawing.Color.Transparent
        Me.Z_SH_Shobe.Location = New System.Drawing.Point(123, 23)
        Me.Z_SH_Shobe.Name = "Z_SH_Shobe"
        Me.Z_SH_Shobe.Size = New System.Drawing.Size(380, 36)
        Me.Z_SH_Shobe.TabIndex = 51
        Me.Z_SH_Shobe.z_Caption = "کد شعبه:"
        Me.Z_SH_Shobe.z_Filde_Name = "S_Shobe"
        Me.Z_SH_Shobe.z_ID = "0"
        Me.Z_SH_Shobe.z_ID_Name = "Code_Shobe"
        Me.Z_SH_Shobe.z_Name_Name = "Name_Shobe"
        Me.Z_SH_Shobe.z_Noe = Sarresid.Z_SH.Ze_Noe_Main.zn_S_Shobe
        Me.Z_SH_Shobe.Z_NoeCode = 0
        Me.Z_SH_Shobe.Z_SQL = Nothing
        Me.Z_SH_Shobe.Z_SQL_Anbar = Nothing
        '
        'TextBox3
        '
        Me.TextBox3.IS_NextFocus = True
        Me.TextBox3.IS_No_Clear = False
        Me.TextBox3.IS_Number = RALVELIN.Tools.Textbox.Noe_Text.Text
        Me.TextBox3.IS_Validate = False
        Me.TextBox3.Location = New System.Drawing.Point(16, 113)
        Me.TextBox3.MaxLength = 50
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(544, 36)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Value = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TBC)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 272)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(632, 195)
        Me.GroupBox2.TabIndex = 7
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
        Me.TBC.Location = New System.Drawing.Point(6, 35)
        Me.TBC.Name = "TBC"
        Me.TBC.RightToLeftLayout = True
        Me.TBC.SelectedIndex = 0
        Me.TBC.Size = New System.Drawing.Size(620, 149)
        Me.TBC.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Z_Sarfasl1)
        Me.TabPage1.Controls.Add(Me.Z_Hesab1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(612, 107)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "موجودي"
        '
        'Z_Sarfasl1
        '
        Me.Z_Sarfasl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl1.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(270, 59)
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
        Me.Z_Hesab1.Size = New System.Drawing.Size(600, 41)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Auto_Complete = True
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Hesab1.z_ID = ""
        Me.Z_Hesab1.z_IS_EndSelect = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Z_Sarfasl2)
        Me.TabPage2.Controls.Add(Me.Z_Hesab2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(612, 107)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "اسناد دريافتني"
        '
        'Z_Sarfasl2
        '
        Me.Z_Sarfasl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl2.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(270, 59)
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
        Me.Z_Hesab2.Size = New System.Drawing.Size(600, 41)
        Me.Z_Hesab2.TabIndex = 0
        Me.Z_Hesab2.z_Auto_Complete = True
        Me.Z_Hesab2.z_Caption = "كد حساب:"
        Me.Z_Hesab2.z_ID = ""
        Me.Z_Hesab2.z_IS_EndSelect = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Z_Sarfasl3)
        Me.TabPage3.Controls.Add(Me.Z_Hesab3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(612, 107)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "اسناد انتظامي"
        '
        'Z_Sarfasl3
        '
        Me.Z_Sarfasl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl3.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl3.Location = New System.Drawing.Point(270, 59)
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
        Me.Z_Hesab3.Size = New System.Drawing.Size(600, 41)
        Me.Z_Hesab3.TabIndex = 0
        Me.Z_Hesab3.z_Auto_Complete = True
        Me.Z_Hesab3.z_Caption = "كد حساب:"
        Me.Z_Hesab3.z_ID = ""
        Me.Z_Hesab3.z_IS_EndSelect = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Z_Sarfasl4)
        Me.TabPage4.Controls.Add(Me.Z_Hesab4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(612, 107)
        Me.TabPage4.TabIndex = 4
        Me.TabPage4.Text = "اسناد دریافتنی غیر تجاری"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Z_Sarfasl4
        '
        Me.Z_Sarfasl4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Sarfasl4.BackColor = System.Drawing.Color.Transparent
        Me.Z_Sarfasl4.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Sarfasl4.Location = New System.Drawing.Point(270, 59)
        Me.Z_Sarfasl4.Name = "Z_Sarfasl4"
        Me.Z_Sarfasl4.Size = New System.Drawing.Size(336, 36)
        Me.Z_Sarfasl4.TabIndex = 3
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
        Me.Z_Hesab4.Size = New System.Drawing.Size(600, 41)
        Me.Z_Hesab4.TabIndex = 2
        Me.Z_Hesab4.z_Auto_Complete = True
        Me.Z_Hesab4.z_Caption = "كد حساب:"
        Me.Z_Hesab4.z_ID = ""
        Me.Z_Hesab4.z_IS_EndSelect = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Z_Price2)
        Me.GroupBox3.Controls.Add(Me.Z_Price1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 167)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(632, 85)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        '
        'Z_Price2
        '
        Me.Z_Price2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price2.IS_Big_Price = False
        Me.Z_Price2.IS_Focus_Format = True
        Me.Z_Price2.IS_NextFocus = True
        Me.Z_Price2.Location = New System.Drawing.Point(8, 35)
        Me.Z_Price2.Name = "Z_Price2"
        Me.Z_Price2.Size = New System.Drawing.Size(135, 35)
        Me.Z_Price2.TabIndex = 4
        Me.Z_Price2.text = "0"
        Me.Z_Price2.Value = 0
        Me.Z_Price2.z_Price = 0
        Me.Z_Price2.z_RedOnly = False
        '
        'Z_Price1
        '
        Me.Z_Price1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price1.IS_Big_Price = False
        Me.Z_Price1.IS_Focus_Format = True
        Me.Z_Price1.IS_NextFocus = True
        Me.Z_Price1.Location = New System.Drawing.Point(325, 33)
        Me.Z_Price1.Name = "Z_Price1"
        Me.Z_Price1.Size = New System.Drawing.Size(135, 35)
        Me.Z_Price1.TabIndex = 3
        Me.Z_Price1.text = "0"
        Me.Z_Price1.Value = 0
        Me.Z_Price1.z_Price = 0
        Me.Z_Price1.z_RedOnly = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(146, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 29)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "حد اكثر موجودي صندوق:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(464, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(166, 29)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "حد اقل موجودي صندوق:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(566, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "صندوقدار:"
        '
        'CHB_BGN
        '
        Me.CHB_BGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CHB_BGN.AutoSize = True
        Me.CHB_BGN.BackColor = System.Drawing.Color.Transparent
        Me.CHB_BGN.IS_NextFocus = True
        Me.CHB_BGN.Location = New System.Drawing.Point(16, 12)
        Me.CHB_BGN.Name = "CHB_BGN"
        Me.CHB_BGN.Size = New System.Drawing.Size(60, 33)
        Me.CHB_BGN.TabIndex = 12
        Me.CHB_BGN.Text = "فعال"
        Me.CHB_BGN.UseVisualStyleBackColor = False
        '
        'Frm_K_Sandogh
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(658, 551)
        Me.Controls.Add(Me.CHB_BGN)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Frm_K_Sandogh"
        Me.Text = "تعريف صندوقها"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TBC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As RALVELIN.Tools.Textbox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As RALVELIN.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As RALVELIN.Tools.Textbox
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
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Price2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Price1 As RALVELIN.Tools.Z_Price
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Z_Sarfasl4 As Sarresid.Z_Sarfasl
    Friend WithEvents Z_Hesab4 As Sarresid.Z_Hesab
    Friend WithEvents Z_SH_Shobe As Sarresid.Z_SH
    Friend WithEvents CHB_BGN As RALVELIN.Tools.Checkbox
End Class
