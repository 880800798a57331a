<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SMS_Sarfasl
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
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMatn = New System.Windows.Forms.TextBox()
        Me.CmdSend = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.Location = New System.Drawing.Point(12, 12)
        Me.DGW.Name = "DGW"
        Me.DGW.Size = New System.Drawing.Size(616, 300)
        Me.DGW.TabIndex = 0
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.Anchor = CType(15, System.Windows.Forms.AnchorStyles)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(540, 320)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "متن پيام"
        '
        'txtMatn
        '
        Me.txtMatn.Location = New System.Drawing.Point(12, 320)
        Me.txtMatn.Name = "txtMatn"
        Me.txtMatn.Size = New System.Drawing.Size(520, 100)
        Me.txtMatn.TabIndex = 2
        Me.txtMatn.Multiline = True
        '
        'CmdSend
        '
        Me.CmdSend.Location = New System.Drawing.Point(528, 430)
        Me.CmdSend.Name = "CmdSend"
        Me.CmdSend.Size = New System.Drawing.Size(100, 35)
        Me.CmdSend.TabIndex = 3
        Me.CmdSend.Text = "ارسال"
        Me.CmdSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(12, 430)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_SMS_Sarfasl
        '
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMatn)
        Me.Controls.Add(Me.CmdSend)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_SMS_Sarfasl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ارسال پيامك به سرفصلها"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMatn As System.Windows.Forms.TextBox
    Friend WithEvents CmdSend As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
