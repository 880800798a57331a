<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Hazine
    Inherits Frm_A_Radif_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.Label1.Text = "نوع هزينه"
        Me.Label5.Location = New System.Drawing.Point(300, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 25)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "شرح هزينه"
        Me.txtName.Location = New System.Drawing.Point(20, 55)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(270, 25)
        Me.txtName.TabIndex = 3
        Me.txtName.MaxLength = 50
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtName)
        Me.Name = "Frm_A_Hazine"
        Me.Text = "هزينه فاكتور"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
End Class
