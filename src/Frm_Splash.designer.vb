<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public NotInheritable Class Frm_Splash
    Inherits ESH.Tools.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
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
        Me.Version = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Load = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMB_Dore = New ESH.Tools.ComboBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.TextBoxPassword = New ESH.Tools.Textbox()
        Me.TextBoxUsername = New ESH.Tools.Textbox()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PnlUser = New System.Windows.Forms.Panel()
        Me.CMB_Group = New ESH.Tools.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CMB_Co = New ESH.Tools.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblPRG = New System.Windows.Forms.Label()
        Me.PnlUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'Version
        '
        Me.Version.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(302, 318)
        Me.Version.Name = "Version"
        Me.Version.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Version.Size = New System.Drawing.Size(121, 20)
        Me.Version.TabIndex = 4
        Me.Version.Text = "Version 1.0.01"
        Me.Version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 10
        '
        'Timer_Load
        '
        Me.Timer_Load.Interval = 20
        '
        'Timer3
        '
        Me.Timer3.Interval = 10
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(236, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 23)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "&دوره:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Dore
        '
        Me.CMB_Dore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Dore.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_Dore.IS_NextFocus = True
        Me.CMB_Dore.Location = New System.Drawing.Point(14, 71)
        Me.CMB_Dore.Name = "CMB_Dore"
        Me.CMB_Dore.Size = New System.Drawing.Size(191, 29)
        Me.CMB_Dore.TabIndex = 2
        Me.CMB_Dore.Value = -1
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancel.Location = New System.Drawing.Point(183, 170)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(94, 32)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&انصراف"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Location = New System.Drawing.Point(14, 171)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(94, 32)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "&تائيد"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.TextBoxPassword.IS_NextFocus = True
        Me.TextBoxPassword.IS_No_Clear = False
        Me.TextBoxPassword.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBoxPassword.IS_Validate = False
        Me.TextBoxPassword.Location = New System.Drawing.Point(14, 140)
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxPassword.Size = New System.Drawing.Size(162, 27)
        Me.TextBoxPassword.TabIndex = 4
        Me.TextBoxPassword.Value = ""
        '
        'TextBoxUsername
        '
        Me.TextBoxUsername.IS_NextFocus = True
        Me.TextBoxUsername.IS_No_Clear = False
        Me.TextBoxUsername.IS_Number = ESH.Tools.Textbox.Noe_Text.Text
        Me.TextBoxUsername.IS_Validate = False
        Me.TextBoxUsername.Location = New System.Drawing.Point(14, 104)
        Me.TextBoxUsername.Name = "TextBoxUsername"
        Me.TextBoxUsername.Size = New System.Drawing.Size(162, 31)
        Me.TextBoxUsername.TabIndex = 3
        Me.TextBoxUsername.Value = ""
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.ForeColor = System.Drawing.Color.White
        Me.PasswordLabel.Location = New System.Drawing.Point(211, 141)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(66, 23)
        Me.PasswordLabel.TabIndex = 12
        Me.PasswordLabel.Text = "&كلمه عبور:"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UsernameLabel
        '
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.ForeColor = System.Drawing.Color.White
        Me.UsernameLabel.Location = New System.Drawing.Point(211, 107)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(66, 23)
        Me.UsernameLabel.TabIndex = 10
        Me.UsernameLabel.Text = "&نام كاربر:"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlUser
        '
        Me.PnlUser.Controls.Add(Me.CMB_Group)
        Me.PnlUser.Controls.Add(Me.Label3)
        Me.PnlUser.Controls.Add(Me.CMB_Co)
        Me.PnlUser.Controls.Add(Me.Label1)
        Me.PnlUser.Controls.Add(Me.CMB_Dore)
        Me.PnlUser.Controls.Add(Me.UsernameLabel)
        Me.PnlUser.Controls.Add(Me.cmdCancel)
        Me.PnlUser.Controls.Add(Me.PasswordLabel)
        Me.PnlUser.Controls.Add(Me.cmdOK)
        Me.PnlUser.Controls.Add(Me.TextBoxUsername)
        Me.PnlUser.Controls.Add(Me.TextBoxPassword)
        Me.PnlUser.Controls.Add(Me.Label2)
        Me.PnlUser.Location = New System.Drawing.Point(16, 139)
        Me.PnlUser.Name = "PnlUser"
        Me.PnlUser.Size = New System.Drawing.Size(289, 207)
        Me.PnlUser.TabIndex = 0
        '
        'CMB_Group
        '
        Me.CMB_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Group.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_Group.IS_NextFocus = True
        Me.CMB_Group.Location = New System.Drawing.Point(14, 6)
        Me.CMB_Group.Name = "CMB_Group"
        Me.CMB_Group.Size = New System.Drawing.Size(191, 29)
        Me.CMB_Group.TabIndex = 0
        Me.CMB_Group.Value = -1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(211, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 23)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "گروه:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CMB_Co
        '
        Me.CMB_Co.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Co.Font = New System.Drawing.Font("B Traffic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CMB_Co.IS_NextFocus = True
        Me.CMB_Co.Location = New System.Drawing.Point(14, 38)
        Me.CMB_Co.Name = "CMB_Co"
        Me.CMB_Co.Size = New System.Drawing.Size(191, 29)
        Me.CMB_Co.TabIndex = 1
        Me.CMB_Co.Value = -1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(211, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 23)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "&شرکت:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 255)
        Me.ProgressBar1.Maximum = 10
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(570, 29)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.TabIndex = 17
        '
        'lblPRG
        '
        Me.lblPRG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPRG.BackColor = System.Drawing.Color.Transparent
        Me.lblPRG.Font = New System.Drawing.Font("B Titr", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblPRG.ForeColor = System.Drawing.Color.White
        Me.lblPRG.Location = New System.Drawing.Point(13, 288)
        Me.lblPRG.Name = "lblPRG"
        Me.lblPRG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPRG.Size = New System.Drawing.Size(566, 24)
        Me.lblPRG.TabIndex = 18
        Me.lblPRG.Text = "در حال اجرای نرم افزار"
        Me.lblPRG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_Splash
        '
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.BackgroundImage = My.Resources.Resources.Splash
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(594, 363)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlUser)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblPRG)
        Me.Font = New System.Drawing.Font("B Traffic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Frm_Splash"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "شرکت نمونه"
        Me.PnlUser.ResumeLayout(False)
        Me.PnlUser.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer_Load As System.Windows.Forms.Timer
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB_Dore As ESH.Tools.ComboBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents TextBoxPassword As ESH.Tools.Textbox
    Friend WithEvents TextBoxUsername As ESH.Tools.Textbox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PnlUser As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblPRG As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMB_Co As ESH.Tools.ComboBox
    Friend WithEvents CMB_Group As ESH.Tools.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
