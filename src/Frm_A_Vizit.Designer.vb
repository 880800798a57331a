<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Vizit
    Inherits Frm_A_Radif_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CHB_Vaset = New System.Windows.Forms.CheckBox()
        Me.CHB_Chap = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.Label1.Text = "واسطه فروش"
        Me.CHB_Vaset.Location = New System.Drawing.Point(150, 160)
        Me.CHB_Vaset.Name = "CHB_Vaset"
        Me.CHB_Vaset.Size = New System.Drawing.Size(140, 25)
        Me.CHB_Vaset.TabIndex = 8
        Me.CHB_Vaset.Text = "واسط"
        Me.CHB_Chap.Location = New System.Drawing.Point(20, 160)
        Me.CHB_Chap.Name = "CHB_Chap"
        Me.CHB_Chap.Size = New System.Drawing.Size(120, 25)
        Me.CHB_Chap.TabIndex = 9
        Me.CHB_Chap.Text = "چاپ"
        Me.Controls.Add(Me.CHB_Vaset)
        Me.Controls.Add(Me.CHB_Chap)
        Me.Name = "Frm_A_Vizit"
        Me.Text = "واسطه فروش فاكتور"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents CHB_Vaset As System.Windows.Forms.CheckBox
    Friend WithEvents CHB_Chap As System.Windows.Forms.CheckBox
End Class
