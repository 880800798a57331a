<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Price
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
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txt_Price_3 = New RALVELIN.Tools.Z_Price()
        Me.txt_Price_2 = New RALVELIN.Tools.Z_Price()
        Me.txt_Price_1 = New RALVELIN.Tools.Z_Price()
        Me.Z_Price_3 = New RALVELIN.Tools.Z_Price()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Z_Price_2 = New RALVELIN.Tools.Z_Price()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Z_Price_1 = New RALVELIN.Tools.Z_Price()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_Date = New System.Windows.Forms.Label()
        Me.lbl_Mojodi = New System.Windows.Forms.Label()
        Me.Z_Date2 = New Z_Date()
        Me.Z_Date1 = New Z_Date()
        Me.Z_S_Kala = New Z_SH()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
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
        Me.CmdSave.Location = New System.Drawing.Point(424, 24)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخیره"
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر روي بان" &
        "ك اطلاعاتي ذخيره مي شوند")
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 384)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 68)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.txt_Price_3)
        Me.GroupBox5.Controls.Add(Me.txt_Price_2)
        Me.GroupBox5.Controls.Add(Me.txt_Price_1)
        Me.GroupBox5.Controls.Add(Me.Z_Price_3)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Z_Price_2)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Z_Price_1)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 211)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(531, 167)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "مبلغ موثر:"
        '
        'txt_Price_3
        '
        Me.txt_Price_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Price_3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Price_3.IS_Focus_Format = True
        Me.txt_Price_3.IS_NextFocus = True
        Me.txt_Price_3.Location = New System.Drawing.Point(255, 121)
        Me.txt_Price_3.Name = "txt_Price_3"
        Me.txt_Price_3.Size = New System.Drawing.Size(133, 36)
        Me.txt_Price_3.TabIndex = 2
        Me.txt_Price_3.text = "0"
        Me.txt_Price_3.Value = 0R
        Me.txt_Price_3.z_Price = 0R
        Me.txt_Price_3.z_RedOnly = False
        '
        'txt_Price_2
        '
        Me.txt_Price_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Price_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Price_2.IS_Focus_Format = True
        Me.txt_Price_2.IS_NextFocus = True
        Me.txt_Price_2.Location = New System.Drawing.Point(255, 72)
        Me.txt_Price_2.Name = "txt_Price_2"
        Me.txt_Price_2.Size = New System.Drawing.Size(133, 36)
        Me.txt_Price_2.TabIndex = 1
        Me.txt_Price_2.text = "0"
        Me.txt_Price_2.Value = 0R
        Me.txt_Price_2.z_Price = 0R
        Me.txt_Price_2.z_RedOnly = False
        '
        'txt_Price_1
        '
        Me.txt_Price_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Price_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txt_Price_1.IS_Focus_Format = True
        Me.txt_Price_1.IS_NextFocus = True
        Me.txt_Price_1.Location = New System.Drawing.Point(255, 23)
        Me.txt_Price_1.Name = "txt_Price_1"
        Me.txt_Price_1.Size = New System.Drawing.Size(133, 36)
        Me.txt_Price_1.TabIndex = 0
        Me.txt_Price_1.text = "0"
        Me.txt_Price_1.Value = 0R
        Me.txt_Price_1.z_Price = 0R
        Me.txt_Price_1.z_RedOnly = False
        '
        'Z_Price_3
        '
        Me.Z_Price_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_3.Enabled = False
        Me.Z_Price_3.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_3.IS_Focus_Format = True
        Me.Z_Price_3.IS_NextFocus = True
        Me.Z_Price_3.Location = New System.Drawing.Point(6, 121)
        Me.Z_Price_3.Name = "Z_Price_3"
        Me.Z_Price_3.Size = New System.Drawing.Size(133, 36)
        Me.Z_Price_3.TabIndex = 25
        Me.Z_Price_3.text = "0"
        Me.Z_Price_3.Value = 0R
        Me.Z_Price_3.z_Price = 0R
        Me.Z_Price_3.z_RedOnly = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Enabled = False
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(143, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(98, 29)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "آخرین قیمت:"
        '
        'Z_Price_2
        '
        Me.Z_Price_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_2.Enabled = False
        Me.Z_Price_2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_2.IS_Focus_Format = True
        Me.Z_Price_2.IS_NextFocus = True
        Me.Z_Price_2.Location = New System.Drawing.Point(6, 72)
        Me.Z_Price_2.Name = "Z_Price_2"
        Me.Z_Price_2.Size = New System.Drawing.Size(133, 36)
        Me.Z_Price_2.TabIndex = 23
        Me.Z_Price_2.text = "0"
        Me.Z_Price_2.Value = 0R
        Me.Z_Price_2.z_Price = 0R
        Me.Z_Price_2.z_RedOnly = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Enabled = False
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(143, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(98, 29)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "آخرین قیمت:"
        '
        'Z_Price_1
        '
        Me.Z_Price_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Price_1.Enabled = False
        Me.Z_Price_1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Price_1.IS_Focus_Format = True
        Me.Z_Price_1.IS_NextFocus = True
        Me.Z_Price_1.Location = New System.Drawing.Point(6, 23)
        Me.Z_Price_1.Name = "Z_Price_1"
        Me.Z_Price_1.Size = New System.Drawing.Size(133, 36)
        Me.Z_Price_1.TabIndex = 21
        Me.Z_Price_1.text = "0"
        Me.Z_Price_1.Value = 0R
        Me.Z_Price_1.z_Price = 0R
        Me.Z_Price_1.z_RedOnly = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Enabled = False
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(143, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(98, 29)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "آخرین قیمت:"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(391, 125)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label11.Size = New System.Drawing.Size(114, 29)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "مبلغ فروش کلی:"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(391, 76)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label10.Size = New System.Drawing.Size(118, 29)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "مبلغ فروش ویژه:"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(391, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label9.Size = New System.Drawing.Size(123, 29)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "مبلغ فروش جزئی:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Z_Date2)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Z_Date1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 82)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "تاریخ موثر:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(185, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label5.Size = New System.Drawing.Size(59, 29)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "تا تاریخ:"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(449, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label4.Size = New System.Drawing.Size(60, 29)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "از تاریخ:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(410, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(132, 29)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "تاریخ آخرین قیمت:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(166, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label7.Size = New System.Drawing.Size(136, 29)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "موجودی کلی انبارها:"
        '
        'lbl_Date
        '
        Me.lbl_Date.AutoSize = True
        Me.lbl_Date.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Date.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_Date.Location = New System.Drawing.Point(329, 91)
        Me.lbl_Date.Name = "lbl_Date"
        Me.lbl_Date.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Date.Size = New System.Drawing.Size(77, 29)
        Me.lbl_Date.TabIndex = 21
        Me.lbl_Date.Text = "1396/01/01"
        '
        'lbl_Mojodi
        '
        Me.lbl_Mojodi.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Mojodi.Font = New System.Drawing.Font("B Titr", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lbl_Mojodi.ForeColor = System.Drawing.Color.Maroon
        Me.lbl_Mojodi.Location = New System.Drawing.Point(13, 87)
        Me.lbl_Mojodi.Name = "lbl_Mojodi"
        Me.lbl_Mojodi.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbl_Mojodi.Size = New System.Drawing.Size(147, 29)
        Me.lbl_Mojodi.TabIndex = 22
        Me.lbl_Mojodi.Text = "2500"
        '
        'Z_Date2
        '
        Me.Z_Date2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date2.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date2.IS_NextFocus = True
        Me.Z_Date2.Location = New System.Drawing.Point(7, 29)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(172, 36)
        Me.Z_Date2.TabIndex = 1
        Me.Z_Date2.Value = "1387/01/01"
        Me.Z_Date2.Z_IS_No_Roz = False
        Me.Z_Date2.z_IS_No_Sale = True
        '
        'Z_Date1
        '
        Me.Z_Date1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_Date1.BackColor = System.Drawing.SystemColors.Window
        Me.Z_Date1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Date1.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_Date1.IS_NextFocus = True
        Me.Z_Date1.Location = New System.Drawing.Point(265, 29)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(172, 36)
        Me.Z_Date1.TabIndex = 0
        Me.Z_Date1.Value = "1387/01/01"
        Me.Z_Date1.Z_IS_No_Roz = False
        Me.Z_Date1.z_IS_No_Sale = True
        '
        'Z_S_Kala
        '
        Me.Z_S_Kala.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Z_S_Kala.BackColor = System.Drawing.Color.Transparent
        Me.Z_S_Kala.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Z_S_Kala.Location = New System.Drawing.Point(13, 27)
        Me.Z_S_Kala.Name = "Z_S_Kala"
        Me.Z_S_Kala.Size = New System.Drawing.Size(524, 37)
        Me.Z_S_Kala.TabIndex = 0
        Me.Z_S_Kala.z_Caption = "كالا:"
        Me.Z_S_Kala.z_Filde_Name = "A_T_Kala"
        Me.Z_S_Kala.z_ID = "0"
        Me.Z_S_Kala.z_ID_Name = "Code_K"
        Me.Z_S_Kala.z_Name_Name = "Name_K"
        Me.Z_S_Kala.z_Noe = Z_SH.Ze_Noe_Main.zn_A_T_Kala
        Me.Z_S_Kala.Z_NoeCode = 0
        Me.Z_S_Kala.Z_SQL = Nothing
        '
        'Frm_A_Price
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(557, 464)
        Me.Controls.Add(Me.lbl_Mojodi)
        Me.Controls.Add(Me.lbl_Date)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Z_S_Kala)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_A_Price"
        Me.Text = "قیمت گذاری کالا"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Z_S_Kala As Sarresid.Z_SH
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Z_Price_1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Z_Price_3 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Z_Price_2 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Z_Date2 As Sarresid.Z_Date
    Friend WithEvents txt_Price_3 As RALVELIN.Tools.Z_Price
    Friend WithEvents txt_Price_2 As RALVELIN.Tools.Z_Price
    Friend WithEvents txt_Price_1 As RALVELIN.Tools.Z_Price
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents lbl_Mojodi As System.Windows.Forms.Label
End Class
