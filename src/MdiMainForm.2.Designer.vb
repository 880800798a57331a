Partial Class MdiMainForm
    Inherits ESH.Tools.Form

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents مديريتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmSTryIcon As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmsTryMax As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsTryExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimTime As System.Windows.Forms.Timer
    Friend WithEvents عملياتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM_H_Tarifat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mt_H_T_Sotoh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMS_Shortcut As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmM_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmM_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Show_Panel As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Report_Panel As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents اسنادحسابداريToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents گزارشاتحسابداريToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_H_G_Taraz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_ST_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents كاربرانToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents خروجToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MT_Exit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Mt_S_B_BackDore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
End Class
