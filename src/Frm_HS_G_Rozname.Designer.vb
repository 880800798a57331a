<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_G_Rozname
    Inherits Frm_HS_G_Base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CMB_Noe = New ESH.Tools.ComboBox()
        Me.SuspendLayout()
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Noe.Items.AddRange(New Object() {"دفتر روزنامه", "دفتر ماهنامه", "دفتر روزنامه كل", "دفتر ماهنامه كل"})
        Me.CMB_Noe.Location = New System.Drawing.Point(232, 40)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(240, 24)
        Me.CMB_Noe.TabIndex = 0
        Me.Controls.Add(Me.CMB_Noe)
        Me.Name = "Frm_HS_G_Rozname"
        Me.Text = "گزارش دفتر روزنامه"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents CMB_Noe As ESH.Tools.ComboBox
End Class
