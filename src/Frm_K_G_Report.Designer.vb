<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_K_G_Report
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
        Me.CMB_Report = New System.Windows.Forms.ComboBox()
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(300, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "نوع گزارش"
        '
        'CMB_Report
        '
        Me.CMB_Report.Location = New System.Drawing.Point(20, 20)
        Me.CMB_Report.Name = "CMB_Report"
        Me.CMB_Report.Size = New System.Drawing.Size(270, 25)
        Me.CMB_Report.TabIndex = 1
        Me.CMB_Report.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CmdReport
        '
        Me.CmdReport.Location = New System.Drawing.Point(300, 90)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 2
        Me.CmdReport.Text = "گزارش"
        Me.CmdReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(20, 90)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 3
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_K_G_Report
        '
        Me.ClientSize = New System.Drawing.Size(420, 150)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMB_Report)
        Me.Controls.Add(Me.CmdReport)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_K_G_Report"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "گزارشات خزانه"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB_Report As System.Windows.Forms.ComboBox
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
