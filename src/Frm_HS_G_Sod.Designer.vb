<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_G_Sod
    Inherits Frm_HS_G_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CMB_Sath = New ESH.Tools.ComboBox()
        Me.SuspendLayout()
        Me.CMB_Sath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Sath.Location = New System.Drawing.Point(232, 40)
        Me.CMB_Sath.Name = "CMB_Sath"
        Me.CMB_Sath.Size = New System.Drawing.Size(240, 24)
        Me.CMB_Sath.TabIndex = 0
        Me.Controls.Add(Me.CMB_Sath)
        Me.Name = "Frm_HS_G_Sod"
        Me.Text = "گزارش سود و زيان"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents CMB_Sath As ESH.Tools.ComboBox
End Class
