<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Report_Save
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
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.CHB_Public = New System.Windows.Forms.CheckBox()
        Me.CHB_Main = New System.Windows.Forms.CheckBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(300, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نام گزارش"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(20, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 25)
        Me.txtName.TabIndex = 1
        Me.txtName.MaxLength = 50
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(300, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "توضيحات"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(20, 55)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(270, 25)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.MaxLength = 150
        '
        'CHB_Public
        '
        Me.CHB_Public.Location = New System.Drawing.Point(20, 90)
        Me.CHB_Public.Name = "CHB_Public"
        Me.CHB_Public.Size = New System.Drawing.Size(270, 25)
        Me.CHB_Public.TabIndex = 4
        Me.CHB_Public.Text = "گزارش عمومي (براي همه كاربران)"
        '
        'CHB_Main
        '
        Me.CHB_Main.Location = New System.Drawing.Point(20, 120)
        Me.CHB_Main.Name = "CHB_Main"
        Me.CHB_Main.Size = New System.Drawing.Size(270, 25)
        Me.CHB_Main.TabIndex = 5
        Me.CHB_Main.Text = "نمايش در صفحه اصلي"
        Me.CHB_Main.Checked = True
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(300, 170)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 6
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(20, 170)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 7
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_Report_Save
        '
        Me.ClientSize = New System.Drawing.Size(420, 230)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.CHB_Public)
        Me.Controls.Add(Me.CHB_Main)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_Report_Save"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ذخيره گزارش"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents CHB_Public As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Main As System.Windows.Forms.CheckBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
