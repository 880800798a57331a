<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_G_Daftar
    Inherits Frm_HS_G_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Z_Hesab1 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
        Me.CmdSaveRepor = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Z_Hesab1.Location = New System.Drawing.Point(12, 12)
        Me.Z_Hesab1.Name = "Z_Hesab1"
        Me.Z_Hesab1.Size = New System.Drawing.Size(460, 27)
        Me.Z_Hesab1.TabIndex = 0
        Me.Z_Hesab1.z_Caption = "كد حساب:"
        Me.Z_Sarfasl1.Location = New System.Drawing.Point(12, 45)
        Me.Z_Sarfasl1.Name = "Z_Sarfasl1"
        Me.Z_Sarfasl1.Size = New System.Drawing.Size(460, 27)
        Me.Z_Sarfasl1.TabIndex = 1
        Me.Z_Sarfasl1.z_Caption = "سرفصل:"
        Me.CmdSaveRepor.Location = New System.Drawing.Point(266, 150)
        Me.CmdSaveRepor.Name = "CmdSaveRepor"
        Me.CmdSaveRepor.Size = New System.Drawing.Size(100, 35)
        Me.CmdSaveRepor.TabIndex = 9
        Me.CmdSaveRepor.Text = "ذخيره گزارش"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_Hesab1, Me.Z_Sarfasl1, Me.CmdSaveRepor})
        Me.Name = "Frm_HS_G_Daftar"
        Me.Text = "گزارش دفاتر حسابها"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents Z_Hesab1 As Sarresid.Z_Hesab
    Friend WithEvents Z_Sarfasl1 As Sarresid.Z_Sarfasl
    Friend WithEvents CmdSaveRepor As System.Windows.Forms.Button
End Class
