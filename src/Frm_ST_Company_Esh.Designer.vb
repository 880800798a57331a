<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ST_Company
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.txtcode = New ESH.Tools.Textbox()
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtmatn = New ESH.Tools.Textbox()
        Me.txtname = New ESH.Tools.Textbox()
        Me.txtadd = New ESH.Tools.Textbox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtEgh = New ESH.Tools.Textbox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPost = New ESH.Tools.Textbox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtMeli = New ESH.Tools.Textbox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSabt = New ESH.Tools.Textbox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtFax = New ESH.Tools.Textbox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txTel = New ESH.Tools.Textbox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Z_Pic1 = New ESH.Tools.Z_Pic()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CB_Groh = New ESH.Tools.ComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(537, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "كد شركت/موسسه:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(307, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "نام شركت/موسسه:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(600, 99)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 29)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "توضيحات:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(216, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 29)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "آرم شركت"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSave)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 446)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(659, 73)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'CmdSave
        '
        Me.CmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSave.Location = New System.Drawing.Point(545, 25)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 0
        Me.CmdSave.Text = "ذخيره"
        Me.CmdSave.UseVisualStyleBackColor = False
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(9, 25)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'txtcode
        '
        Me.txtcode.IS_NextFocus = True
        Me.txtcode.IS_No_Clear = False
        Me.txtcode.IS_Number = ESH.Tools.Textbox.Noe_Text.Number
        Me.txtcode.IS_Validate = False
        Me.txtcode.Location = New System.Drawing.Point(458, 48)
        Me.txtcode.MaxLength = 4
        Me.txtcode.Name = "txtcode"
        Me.txtcode.Size = New System.Drawing.Size(80, 36)
        Me.txtcode.TabIndex = 0
        Me.txtcode.Value = 0L
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'txtmatn
        '
        Me.txtmatn.IS_NextFocus = True
        Me.txtmatn.IS_No_Clear = False
        Me.txtmatn.IS_Number = ESH.Tools.Textbox.Noe_Text.Normal
        Me.txtmatn.IS_Validate = False
        Me.txtmatn.Location = New System.Drawing.Point(11, 96)
        Me.txtmatn.MaxLength = 50
        Me.txtmatn.Name = "txtmatn"
        Me.txtmatn.Size = New System.Drawing.Size(590, 36)
        Me.txtmatn.TabIndex = 2
        Me.txtmatn.Value = ""
        '
        'txtname
        '
        Me.txtname.IS_NextFocus = True
        Me.txtname.IS_No_Clear = False
        Me.txtname.IS_Number = ESH.Tools.Textbox.Noe_Text.Normal
        Me.txtname.IS_Validate = False
        Me.txtname.Location = New System.Drawing.Point(12, 48)
        Me.txtname.MaxLength = 50
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(296, 36)
        Me.txtname.TabIndex = 1
        Me.txtname.Value = ""
        '
        'txtadd
        '
        Me.txtadd.IS_NextFocus = True
        Me.txtadd.IS_No_Clear = False
        Me.txtadd.IS_Number = ESH.Tools.Textbox.Noe_Text.Normal
        Me.txtadd.IS_Validate = False
        Me.txtadd.Location = New System.Drawing.Point(224, 191)
        Me.txtadd.MaxLength = 200
        Me.txtadd.Multiline = True
        Me.txtadd.Name = "txtadd"
        Me.txtadd.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtadd.Size = New System.Drawing.Size(377, 101)
        Me.txtadd.TabIndex = 4
        Me.txtadd.Value = ""
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(613, 194)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 29)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "آدرس:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEgh
        '
        Me.txtEgh.IS_NextFocus = True
        Me.txtEgh.IS_No_Clear = False
        Me.txtEgh.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txtEgh.IS_Validate = False
        Me.txtEgh.Location = New System.Drawing.Point(343, 364)
        Me.txtEgh.MaxLength = 20
        Me.txtEgh.Name = "txtEgh"
        Me.txtEgh.Size = New System.Drawing.Size(209, 36)
        Me.txtEgh.TabIndex = 7
        Me.txtEgh.Value = ""
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(558, 368)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 29)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "شماره اقتصادی:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPost
        '
        Me.txtPost.IS_NextFocus = True
        Me.txtPost.IS_No_Clear = False
        Me.txtPost.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txtPost.IS_Validate = False
        Me.txtPost.Location = New System.Drawing.Point(11, 364)
        Me.txtPost.MaxLength = 10
        Me.txtPost.Name = "txtPost"
        Me.txtPost.Size = New System.Drawing.Size(207, 36)
        Me.txtPost.TabIndex = 8
        Me.txtPost.Value = ""
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(224, 368)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 29)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "کد پستی:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMeli
        '
        Me.txtMeli.IS_NextFocus = True
        Me.txtMeli.IS_No_Clear = False
        Me.txtMeli.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txtMeli.IS_Validate = False
        Me.txtMeli.Location = New System.Drawing.Point(11, 415)
        Me.txtMeli.MaxLength = 15
        Me.txtMeli.Name = "txtMeli"
        Me.txtMeli.Size = New System.Drawing.Size(207, 36)
        Me.txtMeli.TabIndex = 10
        Me.txtMeli.Value = ""
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(224, 419)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 29)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "کد ملی:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSabt
        '
        Me.txtSabt.IS_NextFocus = True
        Me.txtSabt.IS_No_Clear = False
        Me.txtSabt.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txtSabt.IS_Validate = False
        Me.txtSabt.Location = New System.Drawing.Point(343, 415)
        Me.txtSabt.MaxLength = 10
        Me.txtSabt.Name = "txtSabt"
        Me.txtSabt.Size = New System.Drawing.Size(209, 36)
        Me.txtSabt.TabIndex = 9
        Me.txtSabt.Value = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(558, 419)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 29)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "شماره ثبت:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtFax
        '
        Me.txtFax.IS_NextFocus = True
        Me.txtFax.IS_No_Clear = False
        Me.txtFax.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txtFax.IS_Validate = False
        Me.txtFax.Location = New System.Drawing.Point(11, 309)
        Me.txtFax.MaxLength = 20
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(207, 36)
        Me.txtFax.TabIndex = 6
        Me.txtFax.Value = ""
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(224, 313)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 29)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "فکس:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txTel
        '
        Me.txTel.IS_NextFocus = True
        Me.txTel.IS_No_Clear = False
        Me.txTel.IS_Number = ESH.Tools.Textbox.Noe_Text.EN
        Me.txTel.IS_Validate = False
        Me.txTel.Location = New System.Drawing.Point(343, 309)
        Me.txTel.MaxLength = 20
        Me.txTel.Name = "txTel"
        Me.txTel.Size = New System.Drawing.Size(209, 36)
        Me.txTel.TabIndex = 5
        Me.txTel.Value = ""
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(558, 313)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 29)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "تلفن:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Pic1
        '
        Me.Z_Pic1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Z_Pic1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.ImageAndText
        Me.Z_Pic1.Image = Nothing
        Me.Z_Pic1.Location = New System.Drawing.Point(11, 138)
        Me.Z_Pic1.Margin = New System.Windows.Forms.Padding(24, 36, 24, 36)
        Me.Z_Pic1.Name = "Z_Pic1"
        Me.Z_Pic1.Scan_Visible = False
        Me.Z_Pic1.Size = New System.Drawing.Size(207, 162)
        Me.Z_Pic1.TabIndex = 58
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(613, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(48, 29)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "گروه:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB_Groh
        '
        Me.CB_Groh.FormattingEnabled = True
        Me.CB_Groh.IS_NextFocus = True
        Me.CB_Groh.Items.AddRange(New Object() {"گروه اصلی"})
        Me.CB_Groh.Location = New System.Drawing.Point(324, 145)
        Me.CB_Groh.Name = "CB_Groh"
        Me.CB_Groh.Size = New System.Drawing.Size(277, 37)
        Me.CB_Groh.TabIndex = 3
        Me.CB_Groh.Value = ""
        '
        'Frm_ST_Company
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(683, 531)
        Me.Controls.Add(Me.CB_Groh)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Z_Pic1)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txTel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMeli)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtSabt)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtPost)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtEgh)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtadd)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtmatn)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.txtcode)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frm_ST_Company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تعريف شركت"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents txtcode As ESH.Tools.Textbox
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents txtmatn As ESH.Tools.Textbox
    Friend WithEvents txtname As ESH.Tools.Textbox
    Friend WithEvents txtadd As ESH.Tools.Textbox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtEgh As ESH.Tools.Textbox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPost As ESH.Tools.Textbox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMeli As ESH.Tools.Textbox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSabt As ESH.Tools.Textbox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtFax As ESH.Tools.Textbox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txTel As ESH.Tools.Textbox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Z_Pic1 As ESH.Tools.Z_Pic
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CB_Groh As ESH.Tools.ComboBox
End Class
