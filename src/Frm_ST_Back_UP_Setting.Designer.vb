<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_ST_Back_UP_Setting
    Inherits ESH.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.CHB_Auto = New System.Windows.Forms.CheckBox()
        Me.CHB_Client = New System.Windows.Forms.CheckBox()
        Me.CHB_Sub = New System.Windows.Forms.CheckBox()
        Me.CHB_Enc = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(340, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "مسير پشتيبان"
        '
        'txtDir
        '
        Me.txtDir.Location = New System.Drawing.Point(20, 20)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(310, 25)
        Me.txtDir.TabIndex = 1
        Me.txtDir.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'CHB_Auto
        '
        Me.CHB_Auto.Location = New System.Drawing.Point(20, 55)
        Me.CHB_Auto.Name = "CHB_Auto"
        Me.CHB_Auto.Size = New System.Drawing.Size(310, 25)
        Me.CHB_Auto.TabIndex = 2
        Me.CHB_Auto.Text = "پشتيبان گيري خودكار"
        '
        'CHB_Client
        '
        Me.CHB_Client.Location = New System.Drawing.Point(20, 80)
        Me.CHB_Client.Name = "CHB_Client"
        Me.CHB_Client.Size = New System.Drawing.Size(310, 25)
        Me.CHB_Client.TabIndex = 3
        Me.CHB_Client.Text = "پشتيبان روي سيستم كاربر"
        '
        'CHB_Sub
        '
        Me.CHB_Sub.Location = New System.Drawing.Point(20, 105)
        Me.CHB_Sub.Name = "CHB_Sub"
        Me.CHB_Sub.Size = New System.Drawing.Size(310, 25)
        Me.CHB_Sub.TabIndex = 4
        Me.CHB_Sub.Text = "ساخت پوشه براي هر روز"
        '
        'CHB_Enc
        '
        Me.CHB_Enc.Location = New System.Drawing.Point(20, 130)
        Me.CHB_Enc.Name = "CHB_Enc"
        Me.CHB_Enc.Size = New System.Drawing.Size(310, 25)
        Me.CHB_Enc.TabIndex = 5
        Me.CHB_Enc.Text = "رمز گذاري پشتيبان"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(340, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 25)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "رمز پشتيبان"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(20, 160)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(310, 25)
        Me.txtPass.TabIndex = 7
        Me.txtPass.UseSystemPasswordChar = True
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(340, 210)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 8
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(20, 210)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 9
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_ST_Back_UP_Setting
        '
        Me.ClientSize = New System.Drawing.Size(460, 270)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.CHB_Auto)
        Me.Controls.Add(Me.CHB_Client)
        Me.Controls.Add(Me.CHB_Sub)
        Me.Controls.Add(Me.CHB_Enc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_ST_Back_UP_Setting"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظيمات پشتيبان گيري"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents CHB_Auto As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Client As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Sub As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Enc As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
