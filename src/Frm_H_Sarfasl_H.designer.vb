<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_H_Sarfasl_H
  Inherits RALVELIN.Tools.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing AndAlso components IsNot Nothing Then
      components.Dispose()
    End If
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
Me.CmdExit = New System.Windows.Forms.Button()
Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
Me.CmdNew = New System.Windows.Forms.Button()
Me.cmdDelete = New System.Windows.Forms.Button()
Me.CmdFind = New System.Windows.Forms.Button()
Me.Label1 = New System.Windows.Forms.Label()
Me.TextFind = New RALVELIN.Tools.Textbox()
Me.DGW = New System.Windows.Forms.DataGridView()
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.GroupBox1 = New System.Windows.Forms.GroupBox()
CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GroupBox1.SuspendLayout()
Me.SuspendLayout()
'
'CmdExit
'
Me.CmdExit.BackColor = Sarresid.MdlsGraphic.G_Cmd_BackColor
Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.CmdExit.Location = New System.Drawing.Point(7, 23)
Me.CmdExit.Name = "CmdExit"
Me.CmdExit.Size = New System.Drawing.Size(100, 35)
Me.CmdExit.TabIndex = 10
Me.CmdExit.Text = "خروج"
Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
Me.CmdExit.UseVisualStyleBackColor = False
'
'ToltHelp
'
Me.ToltHelp.AutoPopDelay = 5000
Me.ToltHelp.InitialDelay = 1000
Me.ToltHelp.ReshowDelay = 100
Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
'
'CmdNew
'
Me.CmdNew.BackColor = Sarresid.MdlsGraphic.G_Cmd_BackColor
Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.CmdNew.Location = New System.Drawing.Point(483, 23)
Me.CmdNew.Name = "CmdNew"
Me.CmdNew.Size = New System.Drawing.Size(90, 35)
Me.CmdNew.TabIndex = 4
Me.CmdNew.Text = "جديد"
Me.ToltHelp.SetToolTip(Me.CmdNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
Me.CmdNew.UseVisualStyleBackColor = False
'
'cmdDelete
'
Me.cmdDelete.BackColor = Sarresid.MdlsGraphic.G_Cmd_BackColor
Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.cmdDelete.Location = New System.Drawing.Point(239, 23)
Me.cmdDelete.Name = "cmdDelete"
Me.cmdDelete.Size = New System.Drawing.Size(90, 35)
Me.cmdDelete.TabIndex = 6
Me.cmdDelete.Text = "حذف"
Me.ToltHelp.SetToolTip(Me.cmdDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) &
        Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در " &
        "صورتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "استفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " &
        Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خطا داده مي شود.")
Me.cmdDelete.UseVisualStyleBackColor = False
'
'CmdFind
'
Me.CmdFind.BackColor = Sarresid.MdlsGraphic.G_Cmd_BackColor
Me.CmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.CmdFind.Location = New System.Drawing.Point(12, 50)
Me.CmdFind.Name = "CmdFind"
Me.CmdFind.Size = New System.Drawing.Size(90, 35)
Me.CmdFind.TabIndex = 3
Me.CmdFind.Text = "جستجو"
Me.ToltHelp.SetToolTip(Me.CmdFind, "(Ctrl + F)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "براي جستجوي هر يك از موارد در داده ها از اين گزينه استفاده نمائيد.")
Me.CmdFind.UseVisualStyleBackColor = False
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.BackColor = System.Drawing.Color.Transparent
Me.Label1.Location = New System.Drawing.Point(486, 53)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
Me.Label1.Size = New System.Drawing.Size(57, 29)
Me.Label1.TabIndex = 1
Me.Label1.Text = "جستجو"
'
'TextFind
'
Me.TextFind.Location = New System.Drawing.Point(108, 49)
Me.TextFind.MaxLength = 30
Me.TextFind.Name = "TextFind"
Me.TextFind.Size = New System.Drawing.Size(374, 36)
Me.TextFind.TabIndex = 2
'
'DGW
'
Me.DGW.AllowUserToAddRows = False
Me.DGW.AllowUserToDeleteRows = False
DataGridViewCellStyle1.BackColor = System.Drawing.Color.Azure
Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
Me.DGW.ColumnHeadersHeight = 35
Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
Me.DGW.Location = New System.Drawing.Point(12, 91)
Me.DGW.MultiSelect = False
Me.DGW.Name = "DGW"
Me.DGW.ReadOnly = True
Me.DGW.RowHeadersWidth = 25
Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
Me.DGW.RowTemplate.Height = 25
Me.DGW.RowTemplate.ReadOnly = True
Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
Me.DGW.ShowEditingIcon = False
Me.DGW.Size = New System.Drawing.Size(579, 490)
Me.DGW.TabIndex = 0
'
'Timer1
'
Me.Timer1.Interval = 1000
'
'GroupBox1
'
Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
Me.GroupBox1.Controls.Add(Me.cmdDelete)
Me.GroupBox1.Controls.Add(Me.CmdExit)
Me.GroupBox1.Controls.Add(Me.CmdNew)
Me.GroupBox1.Location = New System.Drawing.Point(12, 574)
Me.GroupBox1.Name = "GroupBox1"
Me.GroupBox1.Size = New System.Drawing.Size(579, 68)
Me.GroupBox1.TabIndex = 29
Me.GroupBox1.TabStop = False
'
'Frm_H_Sarfasl_H
'
Me.BackColor = Sarresid.MdlsGraphic.G_Form_BackColor
Me.CancelButton = Me.CmdExit
Me.ClientSize = New System.Drawing.Size(603, 646)
Me.Controls.Add(Me.DGW)
Me.Controls.Add(Me.GroupBox1)
Me.Controls.Add(Me.CmdFind)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.TextFind)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
Me.Name = "Frm_H_Sarfasl_H"
Me.Text = "ارتباط حساب به سرفصل"
CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
Me.GroupBox1.ResumeLayout(False)
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
  Friend WithEvents CmdExit As System.Windows.Forms.Button
  Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
  Friend WithEvents TextFind As RALVELIN.Tools.Textbox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CmdNew As System.Windows.Forms.Button
  Friend WithEvents cmdDelete As System.Windows.Forms.Button
  Friend WithEvents CmdFind As System.Windows.Forms.Button
  Friend WithEvents DGW As System.Windows.Forms.DataGridView
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
