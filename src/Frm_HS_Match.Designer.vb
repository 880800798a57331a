<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Match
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
        Me.cmdTatbigh = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.CMD_TFind = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtBes = New ESH.Tools.Z_Price()
        Me.TxtBed = New ESH.Tools.Z_Price()
        Me.TxtBed2 = New ESH.Tools.Z_Price()
        Me.ComboBox2 = New ESH.Tools.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MSH = New ESH.Tools.ESHDataGridView()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'cmdTatbigh
        '
        Me.cmdTatbigh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdTatbigh.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdTatbigh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTatbigh.Location = New System.Drawing.Point(812, 23)
        Me.cmdTatbigh.Name = "cmdTatbigh"
        Me.cmdTatbigh.Size = New System.Drawing.Size(113, 35)
        Me.cmdTatbigh.TabIndex = 44
        Me.cmdTatbigh.Text = "تطبيق"
        Me.ToltHelp.SetToolTip(Me.cmdTatbigh, "(Ctrl + T)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ذخيره تطبيق انتخابي")
        Me.cmdTatbigh.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(5, 23)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(90, 35)
        Me.CmdExit.TabIndex = 32
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(693, 23)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(113, 35)
        Me.cmdDelete.TabIndex = 43
        Me.cmdDelete.Text = "حذف تطبيق"
        Me.ToltHelp.SetToolTip(Me.cmdDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف تطبيق")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CMD_TFind
        '
        Me.CMD_TFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CMD_TFind.BackColor = System.Drawing.Color.SteelBlue
        Me.CMD_TFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CMD_TFind.Location = New System.Drawing.Point(813, 40)
        Me.CMD_TFind.Name = "CMD_TFind"
        Me.CMD_TFind.Size = New System.Drawing.Size(129, 35)
        Me.CMD_TFind.TabIndex = 64
        Me.CMD_TFind.Text = "جستجوي مشابه"
        Me.ToltHelp.SetToolTip(Me.CMD_TFind, "جستجو براي پيدا كردن ثبتهاي قابل تطبيق" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CMD_TFind.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.cmdTatbigh)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Controls.Add(Me.TxtBes)
        Me.GroupBox1.Controls.Add(Me.TxtBed)
        Me.GroupBox1.Controls.Add(Me.TxtBed2)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 512)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(935, 64)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'TxtBes
        '
        Me.TxtBes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBes.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBes.ForeColor = System.Drawing.Color.Brown
        Me.TxtBes.IS_Focus_Format = True
        Me.TxtBes.IS_NextFocus = True
        Me.TxtBes.Location = New System.Drawing.Point(240, 23)
        Me.TxtBes.Name = "TxtBes"
        Me.TxtBes.Size = New System.Drawing.Size(135, 35)
        Me.TxtBes.TabIndex = 55
        Me.TxtBes.text = ""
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
        Me.TxtBed.Location = New System.Drawing.Point(381, 23)
        Me.TxtBed.Name = "TxtBed"
        Me.TxtBed.Size = New System.Drawing.Size(135, 35)
        Me.TxtBed.TabIndex = 54
        Me.TxtBed.text = ""
        Me.TxtBed.Value = 0.0R
        Me.TxtBed.z_Price = 0.0R
        Me.TxtBed.z_RedOnly = True
        '
        'TxtBed2
        '
        Me.TxtBed2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBed2.Font = New System.Drawing.Font("B Traffic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.TxtBed2.ForeColor = System.Drawing.Color.Blue
        Me.TxtBed2.IS_Focus_Format = True
        Me.TxtBed2.IS_NextFocus = True
        Me.TxtBed2.Location = New System.Drawing.Point(99, 23)
        Me.TxtBed2.Name = "TxtBed2"
        Me.TxtBed2.Size = New System.Drawing.Size(135, 35)
        Me.TxtBed2.TabIndex = 56
        Me.TxtBed2.text = ""
        Me.TxtBed2.Value = 0.0R
        Me.TxtBed2.z_Price = 0.0R
        Me.TxtBed2.z_RedOnly = True
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IS_NextFocus = True
        Me.ComboBox2.Items.AddRange(New Object() {"1 - همه اسناد", "2 - اسناد تطبيق شده", "3 - اسناد تطبيق نشده"})
        Me.ComboBox2.Location = New System.Drawing.Point(7, 39)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox2.Size = New System.Drawing.Size(215, 37)
        Me.ComboBox2.TabIndex = 62
        Me.ComboBox2.Value = -1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(228, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 29)
        Me.Label2.TabIndex = 63
        Me.Label2.Text = "وضعيت تطبيقي:"
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.DataSource = Nothing
        Me.MSH.Find_text = ""
        Me.MSH.Find_Visible = False
        Me.MSH.Location = New System.Drawing.Point(7, 80)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(935, 442)
        Me.MSH.TabIndex = 65
        Me.MSH.Toolbar_Expand = False
        Me.MSH.Visible_Top_Tools = True
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH.xCon = Nothing
        '
        'Frm_HS_Match
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(948, 583)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.CMD_TFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = True
        Me.Name = "Frm_HS_Match"
        Me.Text = "آناليز تطبيقي حسابها"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents cmdTatbigh As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtBed2 As ESH.Tools.Z_Price
    Friend WithEvents TxtBes As ESH.Tools.Z_Price
    Friend WithEvents TxtBed As ESH.Tools.Z_Price
    Friend WithEvents ComboBox2 As ESH.Tools.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMD_TFind As System.Windows.Forms.Button
    Friend WithEvents MSH As ESH.Tools.ESHDataGridView
End Class
