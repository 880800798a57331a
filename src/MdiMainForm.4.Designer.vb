Partial Class MdiMainForm
    Inherits ESH.Tools.Form

    Friend WithEvents گزارشاتانبارToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_K_G_Taghvim As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents TL_Short_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TL_Short_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TL_Short_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TssTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslUser As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TslDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TTS_Dore As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents notifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Mt_H_ST_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents timSMSMSG As System.Windows.Forms.Timer
    Friend WithEvents timSMSRead As System.Windows.Forms.Timer
    Friend WithEvents Mt_K_G_Report As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_K_Internet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents فاكتورخدماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سندسودوزيانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents امكاناتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents سامانهپيامكToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents سامانهپيامكToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
End Class
