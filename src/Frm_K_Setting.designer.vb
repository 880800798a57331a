<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_Setting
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
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdSave = New System.Windows.Forms.Button
        Me.CmdExit = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Sharh_C_Sodor = New ESH.Tools.Textbox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Sharh_C_Pass = New ESH.Tools.Textbox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Sharh_C_Barghasht = New ESH.Tools.Textbox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Sharh_C_Mafghod = New ESH.Tools.Textbox
        Me.Sharh_C_Ebtal = New ESH.Tools.Textbox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.Sharh_I_Internet = New ESH.Tools.Textbox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Sharh_P_Posht = New ESH.Tools.Textbox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Sharh_P_Naghd = New ESH.Tools.Textbox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Sharh_D_Naghd = New ESH.Tools.Textbox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Sharh_VR_Fish = New ESH.Tools.Textbox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Sharh_V_Hesab = New ESH.Tools.Textbox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Sharh_V_Kharj = New ESH.Tools.Textbox
        Me.Sharh_V_Daryaft = New ESH.Tools.Textbox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Sharh_V_Vosol = New ESH.Tools.Textbox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Sharh_V_Barghasht = New ESH.Tools.Textbox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Sharh_V_Mafghod = New ESH.Tools.Textbox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label46 = New System.Windows.Forms.Label
        Me.L_130 = New System.Windows.Forms.Label
        Me.C_130 = New System.Windows.Forms.Button
        Me.L_120 = New System.Windows.Forms.Label
        Me.C_120 = New System.Windows.Forms.Button
        Me.L_114 = New System.Windows.Forms.Label
        Me.C_114 = New System.Windows.Forms.Button
        Me.L_113 = New System.Windows.Forms.Label
        Me.C_113 = New System.Windows.Forms.Button
        Me.L_111 = New System.Windows.Forms.Label
        Me.C_111 = New System.Windows.Forms.Button
        Me.L_103 = New System.Windows.Forms.Label
        Me.C_103 = New System.Windows.Forms.Button
        Me.L_105 = New System.Windows.Forms.Label
        Me.C_105 = New System.Windows.Forms.Button
        Me.L_110 = New System.Windows.Forms.Label
        Me.C_110 = New System.Windows.Forms.Button
        Me.L_14 = New System.Windows.Forms.Label
        Me.C_14 = New System.Windows.Forms.Button
        Me.L_13 = New System.Windows.Forms.Label
        Me.C_13 = New System.Windows.Forms.Button
        Me.L_11 = New System.Windows.Forms.Label
        Me.C_11 = New System.Windows.Forms.Button
        Me.L_3 = New System.Windows.Forms.Label
        Me.C_3 = New System.Windows.Forms.Button
        Me.L_10 = New System.Windows.Forms.Label
        Me.C_10 = New System.Windows.Forms.Button
        Me.L_5 = New System.Windows.Forms.Label
        Me.C_5 = New System.Windows.Forms.Button
        Me.L_1 = New System.Windows.Forms.Label
        Me.C_1 = New System.Windows.Forms.Button
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.RectangleShape2 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.RectangleShape1 = New Microsoft.VisualBasic.PowerPacks.RectangleShape
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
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
        Me.ToltHelp.SetToolTip(Me.CmdSave, "(Ctrl + S)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بعد از تكميل اطلاعات مورد نياز با زدن اين كليد" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اطلاعات بر" & _
                    " روي بانك اطلاعاتي ذخيره مي شوند")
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
        Me.GroupBox1.Location = New System.Drawing.Point(12, 445)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(920, 68)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 59)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(923, 391)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label50)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.Sharh_C_Sodor)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Sharh_C_Pass)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Sharh_C_Barghasht)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Sharh_C_Mafghod)
        Me.TabPage1.Controls.Add(Me.Sharh_C_Ebtal)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(915, 349)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "شرح چكهاي صادره"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Location = New System.Drawing.Point(6, 275)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(131, 35)
        Me.Label55.TabIndex = 23
        Me.Label55.Tag = "@DATE_P@"
        Me.Label55.Text = "توضيحات برگشت"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label54.Location = New System.Drawing.Point(539, 275)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 35)
        Me.Label54.TabIndex = 22
        Me.Label54.Tag = "@NOE@"
        Me.Label54.Text = "نوع چك"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label53.Location = New System.Drawing.Point(143, 275)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(112, 35)
        Me.Label53.TabIndex = 21
        Me.Label53.Tag = "@DATE_P@"
        Me.Label53.Text = "تاريخ برگشت"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label52.Location = New System.Drawing.Point(279, 275)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(63, 35)
        Me.Label52.TabIndex = 20
        Me.Label52.Tag = "@BABAT@"
        Me.Label52.Text = "بابت"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(348, 275)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(79, 35)
        Me.Label51.TabIndex = 19
        Me.Label51.Tag = "@DATE_V@"
        Me.Label51.Text = "سررسيد"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label50.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label50.Location = New System.Drawing.Point(433, 275)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(100, 35)
        Me.Label50.TabIndex = 18
        Me.Label50.Tag = "@HESAB@"
        Me.Label50.Text = "حساب بانكي"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label49.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label49.Location = New System.Drawing.Point(616, 275)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(79, 35)
        Me.Label49.TabIndex = 17
        Me.Label49.Tag = "@PRICE@"
        Me.Label49.Text = "مبلغ چك"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label48.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label48.Location = New System.Drawing.Point(701, 275)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(100, 35)
        Me.Label48.TabIndex = 16
        Me.Label48.Tag = "@DATE_S@"
        Me.Label48.Text = "تاريخ صدور"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label47.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label47.Location = New System.Drawing.Point(807, 275)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 35)
        Me.Label47.TabIndex = 15
        Me.Label47.Tag = "@CODE@"
        Me.Label47.Text = "شماره چك"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sharh_C_Sodor
        '
        Me.Sharh_C_Sodor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_C_Sodor.IS_NextFocus = True
        Me.Sharh_C_Sodor.IS_No_Clear = False
        Me.Sharh_C_Sodor.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_C_Sodor.IS_Validate = False
        Me.Sharh_C_Sodor.Location = New System.Drawing.Point(5, 34)
        Me.Sharh_C_Sodor.MaxLength = 100
        Me.Sharh_C_Sodor.Name = "Sharh_C_Sodor"
        Me.Sharh_C_Sodor.Size = New System.Drawing.Size(801, 36)
        Me.Sharh_C_Sodor.TabIndex = 1
        Me.Sharh_C_Sodor.Value = ""
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(824, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 29)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "صدور چك:"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(834, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 29)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "پاس چك:"
        '
        'Sharh_C_Pass
        '
        Me.Sharh_C_Pass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_C_Pass.IS_NextFocus = True
        Me.Sharh_C_Pass.IS_No_Clear = False
        Me.Sharh_C_Pass.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_C_Pass.IS_Validate = False
        Me.Sharh_C_Pass.Location = New System.Drawing.Point(5, 83)
        Me.Sharh_C_Pass.MaxLength = 100
        Me.Sharh_C_Pass.Name = "Sharh_C_Pass"
        Me.Sharh_C_Pass.Size = New System.Drawing.Size(801, 36)
        Me.Sharh_C_Pass.TabIndex = 3
        Me.Sharh_C_Pass.Value = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(810, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 29)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "برگشت چك:"
        '
        'Sharh_C_Barghasht
        '
        Me.Sharh_C_Barghasht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_C_Barghasht.IS_NextFocus = True
        Me.Sharh_C_Barghasht.IS_No_Clear = False
        Me.Sharh_C_Barghasht.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_C_Barghasht.IS_Validate = False
        Me.Sharh_C_Barghasht.Location = New System.Drawing.Point(5, 132)
        Me.Sharh_C_Barghasht.MaxLength = 100
        Me.Sharh_C_Barghasht.Name = "Sharh_C_Barghasht"
        Me.Sharh_C_Barghasht.Size = New System.Drawing.Size(801, 36)
        Me.Sharh_C_Barghasht.TabIndex = 5
        Me.Sharh_C_Barghasht.Value = ""
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(812, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 29)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "مفقودي چك:"
        '
        'Sharh_C_Mafghod
        '
        Me.Sharh_C_Mafghod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_C_Mafghod.IS_NextFocus = True
        Me.Sharh_C_Mafghod.IS_No_Clear = False
        Me.Sharh_C_Mafghod.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_C_Mafghod.IS_Validate = False
        Me.Sharh_C_Mafghod.Location = New System.Drawing.Point(5, 181)
        Me.Sharh_C_Mafghod.MaxLength = 100
        Me.Sharh_C_Mafghod.Name = "Sharh_C_Mafghod"
        Me.Sharh_C_Mafghod.Size = New System.Drawing.Size(801, 36)
        Me.Sharh_C_Mafghod.TabIndex = 7
        Me.Sharh_C_Mafghod.Value = ""
        '
        'Sharh_C_Ebtal
        '
        Me.Sharh_C_Ebtal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_C_Ebtal.IS_NextFocus = True
        Me.Sharh_C_Ebtal.IS_No_Clear = False
        Me.Sharh_C_Ebtal.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_C_Ebtal.IS_Validate = False
        Me.Sharh_C_Ebtal.Location = New System.Drawing.Point(5, 230)
        Me.Sharh_C_Ebtal.MaxLength = 100
        Me.Sharh_C_Ebtal.Name = "Sharh_C_Ebtal"
        Me.Sharh_C_Ebtal.Size = New System.Drawing.Size(801, 36)
        Me.Sharh_C_Ebtal.TabIndex = 7
        Me.Sharh_C_Ebtal.Value = ""
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Sharh_I_Internet)
        Me.TabPage2.Controls.Add(Me.Label66)
        Me.TabPage2.Controls.Add(Me.Label65)
        Me.TabPage2.Controls.Add(Me.Sharh_P_Posht)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.Label57)
        Me.TabPage2.Controls.Add(Me.Label58)
        Me.TabPage2.Controls.Add(Me.Label59)
        Me.TabPage2.Controls.Add(Me.Label60)
        Me.TabPage2.Controls.Add(Me.Label61)
        Me.TabPage2.Controls.Add(Me.Label62)
        Me.TabPage2.Controls.Add(Me.Label63)
        Me.TabPage2.Controls.Add(Me.Label64)
        Me.TabPage2.Controls.Add(Me.Sharh_P_Naghd)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Sharh_D_Naghd)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Sharh_VR_Fish)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(915, 349)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "شرح واريز و نقدي"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(810, 190)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 29)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "حواله اينترنتي:"
        '
        'Sharh_I_Internet
        '
        Me.Sharh_I_Internet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_I_Internet.IS_NextFocus = True
        Me.Sharh_I_Internet.IS_No_Clear = False
        Me.Sharh_I_Internet.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_I_Internet.IS_Validate = False
        Me.Sharh_I_Internet.Location = New System.Drawing.Point(6, 187)
        Me.Sharh_I_Internet.MaxLength = 100
        Me.Sharh_I_Internet.Name = "Sharh_I_Internet"
        Me.Sharh_I_Internet.Size = New System.Drawing.Size(765, 36)
        Me.Sharh_I_Internet.TabIndex = 37
        Me.Sharh_I_Internet.Value = ""
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label66.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label66.Location = New System.Drawing.Point(368, 265)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(100, 35)
        Me.Label66.TabIndex = 35
        Me.Label66.Tag = "@HESAB@"
        Me.Label66.Text = "حساب بانكي"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Me.Label65.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(795, 148)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(114, 29)
        Me.Label65.TabIndex = 33
        Me.Label65.Text = "انتقال ار پشتيبان:"
        '
        'Sharh_P_Posht
        '
        Me.Sharh_P_Posht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_P_Posht.IS_NextFocus = True
        Me.Sharh_P_Posht.IS_No_Clear = False
        Me.Sharh_P_Posht.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_P_Posht.IS_Validate = False
        Me.Sharh_P_Posht.Location = New System.Drawing.Point(6, 145)
        Me.Sharh_P_Posht.MaxLength = 100
        Me.Sharh_P_Posht.Name = "Sharh_P_Posht"
        Me.Sharh_P_Posht.Size = New System.Drawing.Size(765, 36)
        Me.Sharh_P_Posht.TabIndex = 34
        Me.Sharh_P_Posht.Value = ""
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Location = New System.Drawing.Point(5, 265)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(123, 35)
        Me.Label56.TabIndex = 32
        Me.Label56.Tag = "@PEYGHIRY@"
        Me.Label56.Text = "شماره پيگيري"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Location = New System.Drawing.Point(474, 265)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(71, 35)
        Me.Label57.TabIndex = 31
        Me.Label57.Tag = "@PRICE@"
        Me.Label57.Text = "نوع حواله"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label58.Location = New System.Drawing.Point(134, 265)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(112, 35)
        Me.Label58.TabIndex = 30
        Me.Label58.Tag = "@ERJA@"
        Me.Label58.Text = "شماره ارجاع"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label59.Location = New System.Drawing.Point(551, 265)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(49, 35)
        Me.Label59.TabIndex = 29
        Me.Label59.Tag = "@BABAT@"
        Me.Label59.Text = "بابت"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label60.Location = New System.Drawing.Point(252, 265)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 35)
        Me.Label60.TabIndex = 28
        Me.Label60.Tag = "@BANK@"
        Me.Label60.Text = "حساب پشتيبان"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label61.Location = New System.Drawing.Point(606, 265)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(68, 35)
        Me.Label61.TabIndex = 27
        Me.Label61.Tag = "@SANDOGH@"
        Me.Label61.Text = "صندوق"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label62.Location = New System.Drawing.Point(680, 265)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(55, 35)
        Me.Label62.TabIndex = 26
        Me.Label62.Tag = "@PRICE@"
        Me.Label62.Text = "مبلغ"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label63.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label63.Location = New System.Drawing.Point(741, 265)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(59, 35)
        Me.Label63.TabIndex = 25
        Me.Label63.Tag = "@DATE_S@"
        Me.Label63.Text = "تاريخ"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label64.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label64.Location = New System.Drawing.Point(806, 265)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(100, 35)
        Me.Label64.TabIndex = 24
        Me.Label64.Tag = "@CODE@"
        Me.Label64.Text = "شماره رسيد"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Sharh_P_Naghd
        '
        Me.Sharh_P_Naghd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_P_Naghd.BackColor = System.Drawing.Color.White
        Me.Sharh_P_Naghd.IS_NextFocus = True
        Me.Sharh_P_Naghd.IS_No_Clear = False
        Me.Sharh_P_Naghd.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_P_Naghd.IS_Validate = False
        Me.Sharh_P_Naghd.Location = New System.Drawing.Point(5, 19)
        Me.Sharh_P_Naghd.MaxLength = 100
        Me.Sharh_P_Naghd.Name = "Sharh_P_Naghd"
        Me.Sharh_P_Naghd.Size = New System.Drawing.Size(765, 36)
        Me.Sharh_P_Naghd.TabIndex = 1
        Me.Sharh_P_Naghd.Value = ""
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(803, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 29)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "پرداخت نقدي:"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(806, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 29)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "دريافت نقدي:"
        '
        'Sharh_D_Naghd
        '
        Me.Sharh_D_Naghd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_D_Naghd.IS_NextFocus = True
        Me.Sharh_D_Naghd.IS_No_Clear = False
        Me.Sharh_D_Naghd.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_D_Naghd.IS_Validate = False
        Me.Sharh_D_Naghd.Location = New System.Drawing.Point(5, 61)
        Me.Sharh_D_Naghd.MaxLength = 100
        Me.Sharh_D_Naghd.Name = "Sharh_D_Naghd"
        Me.Sharh_D_Naghd.Size = New System.Drawing.Size(765, 36)
        Me.Sharh_D_Naghd.TabIndex = 3
        Me.Sharh_D_Naghd.Value = ""
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(775, 106)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(134, 29)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "واريز نقدي به بانك:"
        '
        'Sharh_VR_Fish
        '
        Me.Sharh_VR_Fish.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_VR_Fish.IS_NextFocus = True
        Me.Sharh_VR_Fish.IS_No_Clear = False
        Me.Sharh_VR_Fish.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_VR_Fish.IS_Validate = False
        Me.Sharh_VR_Fish.Location = New System.Drawing.Point(5, 103)
        Me.Sharh_VR_Fish.MaxLength = 100
        Me.Sharh_VR_Fish.Name = "Sharh_VR_Fish"
        Me.Sharh_VR_Fish.Size = New System.Drawing.Size(765, 36)
        Me.Sharh_VR_Fish.TabIndex = 5
        Me.Sharh_VR_Fish.Value = ""
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.Label30)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Controls.Add(Me.Label69)
        Me.TabPage3.Controls.Add(Me.Label70)
        Me.TabPage3.Controls.Add(Me.Label71)
        Me.TabPage3.Controls.Add(Me.Label72)
        Me.TabPage3.Controls.Add(Me.Label73)
        Me.TabPage3.Controls.Add(Me.Label74)
        Me.TabPage3.Controls.Add(Me.Label75)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Hesab)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Kharj)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Daryaft)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Vosol)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Barghasht)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Sharh_V_Mafghod)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(915, 349)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "شرح چكهاي وارده"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(483, 310)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(96, 35)
        Me.Label35.TabIndex = 40
        Me.Label35.Tag = "@DATE_B@"
        Me.Label35.Text = "تحويل به كلر"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Location = New System.Drawing.Point(567, 269)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(61, 35)
        Me.Label34.TabIndex = 39
        Me.Label34.Tag = "@BANK@"
        Me.Label34.Text = "بانك"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(730, 310)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(85, 35)
        Me.Label32.TabIndex = 37
        Me.Label32.Tag = "@DATE_K@"
        Me.Label32.Text = "تاريخ انتقال"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Location = New System.Drawing.Point(821, 310)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 35)
        Me.Label31.TabIndex = 36
        Me.Label31.Tag = "@BABAT_K@"
        Me.Label31.Text = "انتقال بابت"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Location = New System.Drawing.Point(185, 269)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 35)
        Me.Label30.TabIndex = 35
        Me.Label30.Tag = "@SANDOGH@"
        Me.Label30.Text = "صندوق"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Location = New System.Drawing.Point(699, 269)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(103, 35)
        Me.Label29.TabIndex = 34
        Me.Label29.Tag = "@HESAB@"
        Me.Label29.Text = "شماره حساب"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(634, 269)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 35)
        Me.Label28.TabIndex = 33
        Me.Label28.Tag = "@SHOBE@"
        Me.Label28.Text = "شعبه"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label67
        '
        Me.Label67.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label67.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label67.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label67.Location = New System.Drawing.Point(6, 310)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(131, 35)
        Me.Label67.TabIndex = 32
        Me.Label67.Tag = "@DATE_P@"
        Me.Label67.Text = "توضيحات برگشت"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label68.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label68.Location = New System.Drawing.Point(271, 269)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(93, 35)
        Me.Label68.TabIndex = 31
        Me.Label68.Tag = "@NOE@"
        Me.Label68.Text = "نوع چك"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label69
        '
        Me.Label69.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label69.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label69.Location = New System.Drawing.Point(143, 310)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(112, 35)
        Me.Label69.TabIndex = 30
        Me.Label69.Tag = "@DATE_P@"
        Me.Label69.Text = "تاريخ برگشت"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label70.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label70.Location = New System.Drawing.Point(6, 269)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(77, 35)
        Me.Label70.TabIndex = 29
        Me.Label70.Tag = "@BABAT@"
        Me.Label70.Text = "بابت"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label71.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label71.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label71.Location = New System.Drawing.Point(89, 269)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(90, 35)
        Me.Label71.TabIndex = 28
        Me.Label71.Tag = "@DATE_S@"
        Me.Label71.Text = "سررسيد"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label72.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label72.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label72.Location = New System.Drawing.Point(377, 310)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(100, 35)
        Me.Label72.TabIndex = 27
        Me.Label72.Tag = "@HESAB@"
        Me.Label72.Text = "حساب بانكي"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label73.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label73.Location = New System.Drawing.Point(370, 269)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(85, 35)
        Me.Label73.TabIndex = 26
        Me.Label73.Tag = "@PRICE@"
        Me.Label73.Text = "مبلغ چك"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label74.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label74.Location = New System.Drawing.Point(461, 269)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(100, 35)
        Me.Label74.TabIndex = 25
        Me.Label74.Tag = "@DATE_T@"
        Me.Label74.Text = "تاريخ صدور"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label75.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label75.Location = New System.Drawing.Point(808, 269)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(100, 35)
        Me.Label75.TabIndex = 24
        Me.Label75.Tag = "@CODE@"
        Me.Label75.Text = "شماره چك"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(835, 186)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 29)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "نزد بانك:"
        '
        'Sharh_V_Hesab
        '
        Me.Sharh_V_Hesab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Hesab.IS_NextFocus = True
        Me.Sharh_V_Hesab.IS_No_Clear = False
        Me.Sharh_V_Hesab.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Hesab.IS_Validate = False
        Me.Sharh_V_Hesab.Location = New System.Drawing.Point(6, 183)
        Me.Sharh_V_Hesab.MaxLength = 100
        Me.Sharh_V_Hesab.Name = "Sharh_V_Hesab"
        Me.Sharh_V_Hesab.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Hesab.TabIndex = 9
        Me.Sharh_V_Hesab.Value = ""
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(828, 227)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 29)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "انتقال چك:"
        '
        'Sharh_V_Kharj
        '
        Me.Sharh_V_Kharj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Kharj.IS_NextFocus = True
        Me.Sharh_V_Kharj.IS_No_Clear = False
        Me.Sharh_V_Kharj.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Kharj.IS_Validate = False
        Me.Sharh_V_Kharj.Location = New System.Drawing.Point(5, 224)
        Me.Sharh_V_Kharj.MaxLength = 100
        Me.Sharh_V_Kharj.Name = "Sharh_V_Kharj"
        Me.Sharh_V_Kharj.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Kharj.TabIndex = 11
        Me.Sharh_V_Kharj.Value = ""
        '
        'Sharh_V_Daryaft
        '
        Me.Sharh_V_Daryaft.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Daryaft.BackColor = System.Drawing.Color.White
        Me.Sharh_V_Daryaft.IS_NextFocus = True
        Me.Sharh_V_Daryaft.IS_No_Clear = False
        Me.Sharh_V_Daryaft.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Daryaft.IS_Validate = False
        Me.Sharh_V_Daryaft.Location = New System.Drawing.Point(5, 19)
        Me.Sharh_V_Daryaft.MaxLength = 100
        Me.Sharh_V_Daryaft.Name = "Sharh_V_Daryaft"
        Me.Sharh_V_Daryaft.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Daryaft.TabIndex = 1
        Me.Sharh_V_Daryaft.Value = ""
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(813, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(93, 29)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "دريافت چك:"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(825, 63)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 29)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "وصول چك:"
        '
        'Sharh_V_Vosol
        '
        Me.Sharh_V_Vosol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Vosol.IS_NextFocus = True
        Me.Sharh_V_Vosol.IS_No_Clear = False
        Me.Sharh_V_Vosol.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Vosol.IS_Validate = False
        Me.Sharh_V_Vosol.Location = New System.Drawing.Point(5, 60)
        Me.Sharh_V_Vosol.MaxLength = 100
        Me.Sharh_V_Vosol.Name = "Sharh_V_Vosol"
        Me.Sharh_V_Vosol.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Vosol.TabIndex = 3
        Me.Sharh_V_Vosol.Value = ""
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(810, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(96, 29)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "برگشت چك:"
        '
        'Sharh_V_Barghasht
        '
        Me.Sharh_V_Barghasht.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Barghasht.IS_NextFocus = True
        Me.Sharh_V_Barghasht.IS_No_Clear = False
        Me.Sharh_V_Barghasht.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Barghasht.IS_Validate = False
        Me.Sharh_V_Barghasht.Location = New System.Drawing.Point(5, 101)
        Me.Sharh_V_Barghasht.MaxLength = 100
        Me.Sharh_V_Barghasht.Name = "Sharh_V_Barghasht"
        Me.Sharh_V_Barghasht.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Barghasht.TabIndex = 5
        Me.Sharh_V_Barghasht.Value = ""
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(812, 145)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 29)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "مفقودي چك:"
        '
        'Sharh_V_Mafghod
        '
        Me.Sharh_V_Mafghod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Sharh_V_Mafghod.IS_NextFocus = True
        Me.Sharh_V_Mafghod.IS_No_Clear = False
        Me.Sharh_V_Mafghod.IS_Number = ESH.Tools.Textbox.Noe_Text.[String]
        Me.Sharh_V_Mafghod.IS_Validate = False
        Me.Sharh_V_Mafghod.Location = New System.Drawing.Point(5, 142)
        Me.Sharh_V_Mafghod.MaxLength = 100
        Me.Sharh_V_Mafghod.Name = "Sharh_V_Mafghod"
        Me.Sharh_V_Mafghod.Size = New System.Drawing.Size(805, 36)
        Me.Sharh_V_Mafghod.TabIndex = 7
        Me.Sharh_V_Mafghod.Value = ""
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label46)
        Me.TabPage5.Controls.Add(Me.L_130)
        Me.TabPage5.Controls.Add(Me.C_130)
        Me.TabPage5.Controls.Add(Me.L_120)
        Me.TabPage5.Controls.Add(Me.C_120)
        Me.TabPage5.Controls.Add(Me.L_114)
        Me.TabPage5.Controls.Add(Me.C_114)
        Me.TabPage5.Controls.Add(Me.L_113)
        Me.TabPage5.Controls.Add(Me.C_113)
        Me.TabPage5.Controls.Add(Me.L_111)
        Me.TabPage5.Controls.Add(Me.C_111)
        Me.TabPage5.Controls.Add(Me.L_103)
        Me.TabPage5.Controls.Add(Me.C_103)
        Me.TabPage5.Controls.Add(Me.L_105)
        Me.TabPage5.Controls.Add(Me.C_105)
        Me.TabPage5.Controls.Add(Me.L_110)
        Me.TabPage5.Controls.Add(Me.C_110)
        Me.TabPage5.Controls.Add(Me.L_14)
        Me.TabPage5.Controls.Add(Me.C_14)
        Me.TabPage5.Controls.Add(Me.L_13)
        Me.TabPage5.Controls.Add(Me.C_13)
        Me.TabPage5.Controls.Add(Me.L_11)
        Me.TabPage5.Controls.Add(Me.C_11)
        Me.TabPage5.Controls.Add(Me.L_3)
        Me.TabPage5.Controls.Add(Me.C_3)
        Me.TabPage5.Controls.Add(Me.L_10)
        Me.TabPage5.Controls.Add(Me.C_10)
        Me.TabPage5.Controls.Add(Me.L_5)
        Me.TabPage5.Controls.Add(Me.C_5)
        Me.TabPage5.Controls.Add(Me.L_1)
        Me.TabPage5.Controls.Add(Me.C_1)
        Me.TabPage5.Controls.Add(Me.ShapeContainer1)
        Me.TabPage5.Controls.Add(Me.Label45)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(915, 349)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "تنظيمات رنگ"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(257, 21)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(103, 29)
        Me.Label46.TabIndex = 62
        Me.Label46.Text = "چكهاي دريافتي"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_130
        '
        Me.L_130.AutoSize = True
        Me.L_130.BackColor = System.Drawing.Color.Transparent
        Me.L_130.Location = New System.Drawing.Point(80, 243)
        Me.L_130.Name = "L_130"
        Me.L_130.Size = New System.Drawing.Size(80, 29)
        Me.L_130.TabIndex = 59
        Me.L_130.Text = "رنگ سطح:"
        Me.L_130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_130
        '
        Me.C_130.BackColor = System.Drawing.Color.Black
        Me.C_130.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_130.ForeColor = System.Drawing.Color.Transparent
        Me.C_130.Location = New System.Drawing.Point(40, 240)
        Me.C_130.Name = "C_130"
        Me.C_130.Size = New System.Drawing.Size(34, 34)
        Me.C_130.TabIndex = 58
        Me.C_130.Tag = "..."
        Me.C_130.Text = "..."
        Me.C_130.UseVisualStyleBackColor = False
        '
        'L_120
        '
        Me.L_120.AutoSize = True
        Me.L_120.BackColor = System.Drawing.Color.Transparent
        Me.L_120.Location = New System.Drawing.Point(80, 188)
        Me.L_120.Name = "L_120"
        Me.L_120.Size = New System.Drawing.Size(80, 29)
        Me.L_120.TabIndex = 57
        Me.L_120.Text = "رنگ سطح:"
        Me.L_120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_120
        '
        Me.C_120.BackColor = System.Drawing.Color.Black
        Me.C_120.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_120.ForeColor = System.Drawing.Color.Transparent
        Me.C_120.Location = New System.Drawing.Point(40, 185)
        Me.C_120.Name = "C_120"
        Me.C_120.Size = New System.Drawing.Size(34, 34)
        Me.C_120.TabIndex = 56
        Me.C_120.Tag = "..."
        Me.C_120.Text = "..."
        Me.C_120.UseVisualStyleBackColor = False
        '
        'L_114
        '
        Me.L_114.AutoSize = True
        Me.L_114.BackColor = System.Drawing.Color.Transparent
        Me.L_114.Location = New System.Drawing.Point(80, 133)
        Me.L_114.Name = "L_114"
        Me.L_114.Size = New System.Drawing.Size(80, 29)
        Me.L_114.TabIndex = 55
        Me.L_114.Text = "رنگ سطح:"
        Me.L_114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_114
        '
        Me.C_114.BackColor = System.Drawing.Color.Black
        Me.C_114.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_114.ForeColor = System.Drawing.Color.Transparent
        Me.C_114.Location = New System.Drawing.Point(40, 130)
        Me.C_114.Name = "C_114"
        Me.C_114.Size = New System.Drawing.Size(34, 34)
        Me.C_114.TabIndex = 54
        Me.C_114.Tag = "..."
        Me.C_114.Text = "..."
        Me.C_114.UseVisualStyleBackColor = False
        '
        'L_113
        '
        Me.L_113.AutoSize = True
        Me.L_113.BackColor = System.Drawing.Color.Transparent
        Me.L_113.Location = New System.Drawing.Point(80, 78)
        Me.L_113.Name = "L_113"
        Me.L_113.Size = New System.Drawing.Size(80, 29)
        Me.L_113.TabIndex = 53
        Me.L_113.Text = "رنگ سطح:"
        Me.L_113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_113
        '
        Me.C_113.BackColor = System.Drawing.Color.Black
        Me.C_113.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_113.ForeColor = System.Drawing.Color.Transparent
        Me.C_113.Location = New System.Drawing.Point(40, 75)
        Me.C_113.Name = "C_113"
        Me.C_113.Size = New System.Drawing.Size(34, 34)
        Me.C_113.TabIndex = 52
        Me.C_113.Tag = "..."
        Me.C_113.Text = "..."
        Me.C_113.UseVisualStyleBackColor = False
        '
        'L_111
        '
        Me.L_111.AutoSize = True
        Me.L_111.BackColor = System.Drawing.Color.Transparent
        Me.L_111.Location = New System.Drawing.Point(248, 243)
        Me.L_111.Name = "L_111"
        Me.L_111.Size = New System.Drawing.Size(80, 29)
        Me.L_111.TabIndex = 51
        Me.L_111.Text = "رنگ سطح:"
        Me.L_111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_111
        '
        Me.C_111.BackColor = System.Drawing.Color.Black
        Me.C_111.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_111.ForeColor = System.Drawing.Color.Transparent
        Me.C_111.Location = New System.Drawing.Point(208, 240)
        Me.C_111.Name = "C_111"
        Me.C_111.Size = New System.Drawing.Size(34, 34)
        Me.C_111.TabIndex = 50
        Me.C_111.Tag = "..."
        Me.C_111.Text = "..."
        Me.C_111.UseVisualStyleBackColor = False
        '
        'L_103
        '
        Me.L_103.AutoSize = True
        Me.L_103.BackColor = System.Drawing.Color.Transparent
        Me.L_103.Location = New System.Drawing.Point(248, 188)
        Me.L_103.Name = "L_103"
        Me.L_103.Size = New System.Drawing.Size(80, 29)
        Me.L_103.TabIndex = 49
        Me.L_103.Text = "رنگ سطح:"
        Me.L_103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_103
        '
        Me.C_103.BackColor = System.Drawing.Color.Black
        Me.C_103.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_103.ForeColor = System.Drawing.Color.Transparent
        Me.C_103.Location = New System.Drawing.Point(208, 185)
        Me.C_103.Name = "C_103"
        Me.C_103.Size = New System.Drawing.Size(34, 34)
        Me.C_103.TabIndex = 48
        Me.C_103.Tag = "..."
        Me.C_103.Text = "..."
        Me.C_103.UseVisualStyleBackColor = False
        '
        'L_105
        '
        Me.L_105.AutoSize = True
        Me.L_105.BackColor = System.Drawing.Color.Transparent
        Me.L_105.Location = New System.Drawing.Point(248, 133)
        Me.L_105.Name = "L_105"
        Me.L_105.Size = New System.Drawing.Size(80, 29)
        Me.L_105.TabIndex = 47
        Me.L_105.Text = "رنگ سطح:"
        Me.L_105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_105
        '
        Me.C_105.BackColor = System.Drawing.Color.Black
        Me.C_105.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_105.ForeColor = System.Drawing.Color.Transparent
        Me.C_105.Location = New System.Drawing.Point(208, 130)
        Me.C_105.Name = "C_105"
        Me.C_105.Size = New System.Drawing.Size(34, 34)
        Me.C_105.TabIndex = 46
        Me.C_105.Tag = "..."
        Me.C_105.Text = "..."
        Me.C_105.UseVisualStyleBackColor = False
        '
        'L_110
        '
        Me.L_110.AutoSize = True
        Me.L_110.BackColor = System.Drawing.Color.Transparent
        Me.L_110.Location = New System.Drawing.Point(248, 78)
        Me.L_110.Name = "L_110"
        Me.L_110.Size = New System.Drawing.Size(80, 29)
        Me.L_110.TabIndex = 45
        Me.L_110.Text = "رنگ سطح:"
        Me.L_110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_110
        '
        Me.C_110.BackColor = System.Drawing.Color.Black
        Me.C_110.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_110.ForeColor = System.Drawing.Color.Transparent
        Me.C_110.Location = New System.Drawing.Point(208, 75)
        Me.C_110.Name = "C_110"
        Me.C_110.Size = New System.Drawing.Size(34, 34)
        Me.C_110.TabIndex = 44
        Me.C_110.Tag = "..."
        Me.C_110.Text = "..."
        Me.C_110.UseVisualStyleBackColor = False
        '
        'L_14
        '
        Me.L_14.AutoSize = True
        Me.L_14.BackColor = System.Drawing.Color.Transparent
        Me.L_14.Location = New System.Drawing.Point(606, 188)
        Me.L_14.Name = "L_14"
        Me.L_14.Size = New System.Drawing.Size(80, 29)
        Me.L_14.TabIndex = 43
        Me.L_14.Text = "رنگ سطح:"
        Me.L_14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_14
        '
        Me.C_14.BackColor = System.Drawing.Color.Black
        Me.C_14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_14.ForeColor = System.Drawing.Color.Transparent
        Me.C_14.Location = New System.Drawing.Point(566, 185)
        Me.C_14.Name = "C_14"
        Me.C_14.Size = New System.Drawing.Size(34, 34)
        Me.C_14.TabIndex = 42
        Me.C_14.Tag = "..."
        Me.C_14.Text = "..."
        Me.C_14.UseVisualStyleBackColor = False
        '
        'L_13
        '
        Me.L_13.AutoSize = True
        Me.L_13.BackColor = System.Drawing.Color.Transparent
        Me.L_13.Location = New System.Drawing.Point(606, 133)
        Me.L_13.Name = "L_13"
        Me.L_13.Size = New System.Drawing.Size(80, 29)
        Me.L_13.TabIndex = 41
        Me.L_13.Text = "رنگ سطح:"
        Me.L_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_13
        '
        Me.C_13.BackColor = System.Drawing.Color.Black
        Me.C_13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_13.ForeColor = System.Drawing.Color.Transparent
        Me.C_13.Location = New System.Drawing.Point(566, 130)
        Me.C_13.Name = "C_13"
        Me.C_13.Size = New System.Drawing.Size(34, 34)
        Me.C_13.TabIndex = 40
        Me.C_13.Tag = "..."
        Me.C_13.Text = "..."
        Me.C_13.UseVisualStyleBackColor = False
        '
        'L_11
        '
        Me.L_11.AutoSize = True
        Me.L_11.BackColor = System.Drawing.Color.Transparent
        Me.L_11.Location = New System.Drawing.Point(606, 78)
        Me.L_11.Name = "L_11"
        Me.L_11.Size = New System.Drawing.Size(80, 29)
        Me.L_11.TabIndex = 39
        Me.L_11.Text = "رنگ سطح:"
        Me.L_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_11
        '
        Me.C_11.BackColor = System.Drawing.Color.Black
        Me.C_11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_11.ForeColor = System.Drawing.Color.Transparent
        Me.C_11.Location = New System.Drawing.Point(566, 75)
        Me.C_11.Name = "C_11"
        Me.C_11.Size = New System.Drawing.Size(34, 34)
        Me.C_11.TabIndex = 38
        Me.C_11.Tag = "..."
        Me.C_11.Text = "..."
        Me.C_11.UseVisualStyleBackColor = False
        '
        'L_3
        '
        Me.L_3.AutoSize = True
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Location = New System.Drawing.Point(763, 243)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(80, 29)
        Me.L_3.TabIndex = 37
        Me.L_3.Text = "رنگ سطح:"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_3
        '
        Me.C_3.BackColor = System.Drawing.Color.Black
        Me.C_3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_3.ForeColor = System.Drawing.Color.Transparent
        Me.C_3.Location = New System.Drawing.Point(723, 240)
        Me.C_3.Name = "C_3"
        Me.C_3.Size = New System.Drawing.Size(34, 34)
        Me.C_3.TabIndex = 36
        Me.C_3.Tag = "..."
        Me.C_3.Text = "..."
        Me.C_3.UseVisualStyleBackColor = False
        '
        'L_10
        '
        Me.L_10.AutoSize = True
        Me.L_10.BackColor = System.Drawing.Color.Transparent
        Me.L_10.Location = New System.Drawing.Point(763, 188)
        Me.L_10.Name = "L_10"
        Me.L_10.Size = New System.Drawing.Size(80, 29)
        Me.L_10.TabIndex = 35
        Me.L_10.Text = "رنگ سطح:"
        Me.L_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_10
        '
        Me.C_10.BackColor = System.Drawing.Color.Black
        Me.C_10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_10.ForeColor = System.Drawing.Color.Transparent
        Me.C_10.Location = New System.Drawing.Point(723, 185)
        Me.C_10.Name = "C_10"
        Me.C_10.Size = New System.Drawing.Size(34, 34)
        Me.C_10.TabIndex = 34
        Me.C_10.Tag = "..."
        Me.C_10.Text = "..."
        Me.C_10.UseVisualStyleBackColor = False
        '
        'L_5
        '
        Me.L_5.AutoSize = True
        Me.L_5.BackColor = System.Drawing.Color.Transparent
        Me.L_5.Location = New System.Drawing.Point(763, 133)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(80, 29)
        Me.L_5.TabIndex = 33
        Me.L_5.Text = "رنگ سطح:"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_5
        '
        Me.C_5.BackColor = System.Drawing.Color.Black
        Me.C_5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_5.ForeColor = System.Drawing.Color.Transparent
        Me.C_5.Location = New System.Drawing.Point(723, 130)
        Me.C_5.Name = "C_5"
        Me.C_5.Size = New System.Drawing.Size(34, 34)
        Me.C_5.TabIndex = 32
        Me.C_5.Tag = "..."
        Me.C_5.Text = "..."
        Me.C_5.UseVisualStyleBackColor = False
        '
        'L_1
        '
        Me.L_1.AutoSize = True
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Location = New System.Drawing.Point(763, 78)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(80, 29)
        Me.L_1.TabIndex = 31
        Me.L_1.Text = "رنگ سطح:"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_1
        '
        Me.C_1.BackColor = System.Drawing.Color.Black
        Me.C_1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.C_1.ForeColor = System.Drawing.Color.Transparent
        Me.C_1.Location = New System.Drawing.Point(723, 75)
        Me.C_1.Name = "C_1"
        Me.C_1.Size = New System.Drawing.Size(34, 34)
        Me.C_1.TabIndex = 30
        Me.C_1.Tag = "..."
        Me.C_1.Text = "..."
        Me.C_1.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.RectangleShape2, Me.RectangleShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(915, 349)
        Me.ShapeContainer1.TabIndex = 60
        Me.ShapeContainer1.TabStop = False
        '
        'RectangleShape2
        '
        Me.RectangleShape2.CornerRadius = 5
        Me.RectangleShape2.Location = New System.Drawing.Point(18, 50)
        Me.RectangleShape2.Name = "RectangleShape2"
        Me.RectangleShape2.Size = New System.Drawing.Size(356, 243)
        '
        'RectangleShape1
        '
        Me.RectangleShape1.CornerRadius = 5
        Me.RectangleShape1.Location = New System.Drawing.Point(543, 49)
        Me.RectangleShape1.Name = "RectangleShape1"
        Me.RectangleShape1.Size = New System.Drawing.Size(356, 243)
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(786, 21)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(96, 29)
        Me.Label45.TabIndex = 61
        Me.Label45.Text = "چكهاي صادره"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(829, 233)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 29)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "ابطال چک:"
        '
        'Frm_K_Setting
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(946, 525)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_K_Setting"
        Me.Text = "تنظيمات خزانه داري"
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Sharh_V_Hesab As ESH.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Sharh_V_Kharj As ESH.Tools.Textbox
    Friend WithEvents Sharh_V_Daryaft As ESH.Tools.Textbox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Sharh_V_Vosol As ESH.Tools.Textbox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Sharh_V_Barghasht As ESH.Tools.Textbox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Sharh_V_Mafghod As ESH.Tools.Textbox
    Friend WithEvents Sharh_C_Sodor As ESH.Tools.Textbox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Sharh_C_Pass As ESH.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Sharh_C_Barghasht As ESH.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Sharh_C_Mafghod As ESH.Tools.Textbox
    Friend WithEvents Sharh_C_Ebtal As ESH.Tools.Textbox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Sharh_P_Naghd As ESH.Tools.Textbox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Sharh_D_Naghd As ESH.Tools.Textbox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Sharh_VR_Fish As ESH.Tools.Textbox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents C_1 As System.Windows.Forms.Button
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents L_130 As System.Windows.Forms.Label
    Friend WithEvents C_130 As System.Windows.Forms.Button
    Friend WithEvents L_120 As System.Windows.Forms.Label
    Friend WithEvents C_120 As System.Windows.Forms.Button
    Friend WithEvents L_114 As System.Windows.Forms.Label
    Friend WithEvents C_114 As System.Windows.Forms.Button
    Friend WithEvents L_113 As System.Windows.Forms.Label
    Friend WithEvents C_113 As System.Windows.Forms.Button
    Friend WithEvents L_111 As System.Windows.Forms.Label
    Friend WithEvents C_111 As System.Windows.Forms.Button
    Friend WithEvents L_103 As System.Windows.Forms.Label
    Friend WithEvents C_103 As System.Windows.Forms.Button
    Friend WithEvents L_105 As System.Windows.Forms.Label
    Friend WithEvents C_105 As System.Windows.Forms.Button
    Friend WithEvents L_110 As System.Windows.Forms.Label
    Friend WithEvents C_110 As System.Windows.Forms.Button
    Friend WithEvents L_14 As System.Windows.Forms.Label
    Friend WithEvents C_14 As System.Windows.Forms.Button
    Friend WithEvents L_13 As System.Windows.Forms.Label
    Friend WithEvents C_13 As System.Windows.Forms.Button
    Friend WithEvents L_11 As System.Windows.Forms.Label
    Friend WithEvents C_11 As System.Windows.Forms.Button
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents C_3 As System.Windows.Forms.Button
    Friend WithEvents L_10 As System.Windows.Forms.Label
    Friend WithEvents C_10 As System.Windows.Forms.Button
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents C_5 As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Sharh_P_Posht As ESH.Tools.Textbox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Sharh_I_Internet As ESH.Tools.Textbox
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents RectangleShape2 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents RectangleShape1 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
