<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_G_Base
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
        Me.CHB_Date = New ESH.Tools.Checkbox()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.Z_Date2 = New Sarresid.Z_Date()
        Me.CHB_Sanad = New ESH.Tools.Checkbox()
        Me.txtSanad1 = New ESH.Tools.Textbox()
        Me.txtSanad2 = New ESH.Tools.Textbox()
        Me.CmdReport = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.CHB_Date.Location = New System.Drawing.Point(352, 80)
        Me.CHB_Date.Name = "CHB_Date"
        Me.CHB_Date.Size = New System.Drawing.Size(120, 24)
        Me.CHB_Date.TabIndex = 2
        Me.CHB_Date.Text = "از تاريخ"
        Me.Z_Date1.Enabled = False
        Me.Z_Date1.Location = New System.Drawing.Point(232, 80)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(110, 24)
        Me.Z_Date1.TabIndex = 3
        Me.Z_Date2.Enabled = False
        Me.Z_Date2.Location = New System.Drawing.Point(112, 80)
        Me.Z_Date2.Name = "Z_Date2"
        Me.Z_Date2.Size = New System.Drawing.Size(110, 24)
        Me.Z_Date2.TabIndex = 4
        Me.CHB_Sanad.Location = New System.Drawing.Point(352, 112)
        Me.CHB_Sanad.Name = "CHB_Sanad"
        Me.CHB_Sanad.Size = New System.Drawing.Size(120, 24)
        Me.CHB_Sanad.TabIndex = 5
        Me.CHB_Sanad.Text = "از سند"
        Me.txtSanad1.Enabled = False
        Me.txtSanad1.Location = New System.Drawing.Point(232, 112)
        Me.txtSanad1.Name = "txtSanad1"
        Me.txtSanad1.Size = New System.Drawing.Size(110, 24)
        Me.txtSanad1.TabIndex = 6
        Me.txtSanad2.Enabled = False
        Me.txtSanad2.Location = New System.Drawing.Point(112, 112)
        Me.txtSanad2.Name = "txtSanad2"
        Me.txtSanad2.Size = New System.Drawing.Size(110, 24)
        Me.txtSanad2.TabIndex = 7
        Me.CmdReport.Location = New System.Drawing.Point(372, 150)
        Me.CmdReport.Name = "CmdReport"
        Me.CmdReport.Size = New System.Drawing.Size(100, 35)
        Me.CmdReport.TabIndex = 8
        Me.CmdReport.Text = "گزارش"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(12, 150)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 10
        Me.CmdExit.Text = "خروج"
        Me.AcceptButton = Me.CmdReport
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(484, 197)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.CHB_Date, Me.Z_Date1, Me.Z_Date2, Me.CHB_Sanad, Me.txtSanad1, Me.txtSanad2, Me.CmdReport, Me.CmdExit})
        Me.Name = "Frm_HS_G_Base"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents CHB_Date As ESH.Tools.Checkbox
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents Z_Date2 As Sarresid.Z_Date
    Friend WithEvents CHB_Sanad As ESH.Tools.Checkbox
    Friend WithEvents txtSanad1 As ESH.Tools.Textbox
    Friend WithEvents txtSanad2 As ESH.Tools.Textbox
    Friend WithEvents CmdReport As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
