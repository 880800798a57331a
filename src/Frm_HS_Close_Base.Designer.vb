<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Close_Base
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
        Me.Z_Hesab2 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl2 = New Sarresid.Z_Sarfasl()
        Me.txtCode = New ESH.Tools.Textbox()
        Me.Z_Date1 = New Sarresid.Z_Date()
        Me.txtSharh = New ESH.Tools.Textbox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Z_Hesab2.Location = New System.Drawing.Point(12, 85)
        Me.Z_Hesab2.Name = "Z_Hesab2"
        Me.Z_Hesab2.Size = New System.Drawing.Size(460, 27)
        Me.Z_Hesab2.TabIndex = 2
        Me.Z_Hesab2.z_Caption = "به حساب:"
        Me.Z_Sarfasl2.Location = New System.Drawing.Point(12, 118)
        Me.Z_Sarfasl2.Name = "Z_Sarfasl2"
        Me.Z_Sarfasl2.Size = New System.Drawing.Size(460, 27)
        Me.Z_Sarfasl2.TabIndex = 3
        Me.Z_Sarfasl2.z_Caption = "سرفصل:"
        Me.txtCode.Location = New System.Drawing.Point(362, 158)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(110, 24)
        Me.txtCode.TabIndex = 4
        Me.Z_Date1.Location = New System.Drawing.Point(242, 158)
        Me.Z_Date1.Name = "Z_Date1"
        Me.Z_Date1.Size = New System.Drawing.Size(110, 24)
        Me.Z_Date1.TabIndex = 5
        Me.txtSharh.Location = New System.Drawing.Point(12, 190)
        Me.txtSharh.Name = "txtSharh"
        Me.txtSharh.Size = New System.Drawing.Size(460, 24)
        Me.txtSharh.TabIndex = 6
        Me.CmdSave.Location = New System.Drawing.Point(372, 226)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 7
        Me.CmdSave.Text = "صدور سند"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(12, 226)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 8
        Me.CmdExit.Text = "خروج"
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(484, 273)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_Hesab2, Me.Z_Sarfasl2, Me.txtCode, Me.Z_Date1, Me.txtSharh, Me.CmdSave, Me.CmdExit})
        Me.Name = "Frm_HS_Close_Base"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents Z_Hesab2 As Sarresid.Z_Hesab
    Friend WithEvents Z_Sarfasl2 As Sarresid.Z_Sarfasl
    Friend WithEvents txtCode As ESH.Tools.Textbox
    Friend WithEvents Z_Date1 As Sarresid.Z_Date
    Friend WithEvents txtSharh As ESH.Tools.Textbox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
