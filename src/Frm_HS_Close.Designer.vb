<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Close
    Inherits Frm_HS_Close_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Z_Hesab1 = New Sarresid.Z_Hesab()
        Me.Z_Sarfasl1 = New Sarresid.Z_Sarfasl()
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
        Me.txtSharh.Text = "بستن و انتقال حسابها"
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Z_Hesab1, Me.Z_Sarfasl1})
        Me.Name = "Frm_HS_Close"
        Me.Text = "عمليات بستن و انتقال حسابها"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents Z_Hesab1 As Sarresid.Z_Hesab
    Friend WithEvents Z_Sarfasl1 As Sarresid.Z_Sarfasl
End Class
