<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Kala
    Inherits ESH.Tools.Form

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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("گروهبندي")
        Me.CmdExit = New System.Windows.Forms.Button
        Me.ToltHelp = New System.Windows.Forms.ToolTip(Me.components)
        Me.CmdEdit = New System.Windows.Forms.Button
        Me.CmdNew = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GRP = New System.Windows.Forms.GroupBox
        Me.TRV = New System.Windows.Forms.TreeView
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TMI_New = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Edit = New System.Windows.Forms.ToolStripMenuItem
        Me.TMI_Delete = New System.Windows.Forms.ToolStripMenuItem
        Me.MSH = New ESH.Tools.ESHDataGridView
        Me.CheckBox1 = New ESH.Tools.Checkbox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtFind = New ESH.Tools.Textbox
        Me.GroupBox1.SuspendLayout()
        Me.GRP.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdExit
        '
        Me.CmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(7, 21)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(80, 35)
        Me.CmdExit.TabIndex = 4
        Me.CmdExit.Text = "خروج"
        Me.ToltHelp.SetToolTip(Me.CmdExit, "(Esc) - (F12)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "بستن فرم")
        Me.CmdExit.UseVisualStyleBackColor = False
        '
        'ToltHelp
        '
        Me.ToltHelp.AutoPopDelay = 5000
        Me.ToltHelp.InitialDelay = 1000
        Me.ToltHelp.ReshowDelay = 100
        Me.ToltHelp.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'CmdEdit
        '
        Me.CmdEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdEdit.Location = New System.Drawing.Point(451, 21)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(80, 35)
        Me.CmdEdit.TabIndex = 1
        Me.CmdEdit.Text = "اصلاح"
        Me.ToltHelp.SetToolTip(Me.CmdEdit, "(Ctrl + E)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اصلاح اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صو" & _
                "رتي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اس" & _
                "تفاده قرار گرفته باشد كد آن قابل اصلاح " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نمي باشد و پي" & _
                "غام خطا داده مي شود.")
        Me.CmdEdit.UseVisualStyleBackColor = False
        '
        'CmdNew
        '
        Me.CmdNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CmdNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdNew.Location = New System.Drawing.Point(537, 21)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(80, 35)
        Me.CmdNew.TabIndex = 0
        Me.CmdNew.Text = "جديد"
        Me.ToltHelp.SetToolTip(Me.CmdNew, "(Ctrl + N)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "اضافه كردن اطلاعات جديد ")
        Me.CmdNew.UseVisualStyleBackColor = False
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDelete.Location = New System.Drawing.Point(221, 21)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 35)
        Me.cmdDelete.TabIndex = 2
        Me.cmdDelete.Text = "حذف"
        Me.ToltHelp.SetToolTip(Me.cmdDelete, "(Ctrl + D)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "حذف اطلاعات انتخاب شده" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نكته:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "در صورت" & _
                "ي كه داده مورد نظر شما در جاي ديگري مورد " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ا" & _
                "ستفاده قرار گرفته باشد قابل حذف نمي باشد و پيغام " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "خط" & _
                "ا داده مي شود.")
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'CmdSelect
        '
        Me.CmdSelect.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSelect.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Location = New System.Drawing.Point(95, 21)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(80, 35)
        Me.CmdSelect.TabIndex = 3
        Me.CmdSelect.Text = "انتخاب"
        Me.CmdSelect.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.CmdSelect)
        Me.GroupBox1.Controls.Add(Me.CmdEdit)
        Me.GroupBox1.Controls.Add(Me.CmdExit)
        Me.GroupBox1.Controls.Add(Me.CmdNew)
        Me.GroupBox1.Controls.Add(Me.cmdDelete)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 581)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(697, 62)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'GRP
        '
        Me.GRP.Controls.Add(Me.TRV)
        Me.GRP.Location = New System.Drawing.Point(721, 72)
        Me.GRP.Name = "GRP"
        Me.GRP.Size = New System.Drawing.Size(286, 571)
        Me.GRP.TabIndex = 2
        Me.GRP.TabStop = False
        Me.GRP.Text = "گروههاي كالا"
        '
        'TRV
        '
        Me.TRV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRV.ContextMenuStrip = Me.CMS
        Me.TRV.Location = New System.Drawing.Point(6, 26)
        Me.TRV.Name = "TRV"
        TreeNode1.Name = "nod_Root"
        TreeNode1.Tag = "0"
        TreeNode1.Text = "گروهبندي"
        Me.TRV.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1})
        Me.TRV.RightToLeftLayout = True
        Me.TRV.ShowNodeToolTips = True
        Me.TRV.Size = New System.Drawing.Size(274, 539)
        Me.TRV.TabIndex = 0
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TMI_New, Me.TMI_Edit, Me.TMI_Delete})
        Me.CMS.Name = "CMS"
        Me.CMS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CMS.Size = New System.Drawing.Size(172, 70)
        '
        'TMI_New
        '
        Me.TMI_New.Name = "TMI_New"
        Me.TMI_New.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.TMI_New.Size = New System.Drawing.Size(171, 22)
        Me.TMI_New.Text = "گروه جديد"
        '
        'TMI_Edit
        '
        Me.TMI_Edit.Name = "TMI_Edit"
        Me.TMI_Edit.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.TMI_Edit.Size = New System.Drawing.Size(171, 22)
        Me.TMI_Edit.Text = "اصلاح گروه"
        '
        'TMI_Delete
        '
        Me.TMI_Delete.Name = "TMI_Delete"
        Me.TMI_Delete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.TMI_Delete.Size = New System.Drawing.Size(171, 22)
        Me.TMI_Delete.Text = "حذف گروه"
        '
        'MSH
        '
        Me.MSH.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSH.CurrentRowIndex = -1
        Me.MSH.Location = New System.Drawing.Point(12, 46)
        Me.MSH.Name = "MSH"
        Me.MSH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.MSH.SelectedIndex = 0
        Me.MSH.Size = New System.Drawing.Size(697, 539)
        Me.MSH.TabIndex = 3
        Me.MSH.Text = "EshDataGridView1"
        Me.MSH.Toolbar_Expand = False
        Me.MSH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.MSH.xCon = Nothing
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.IS_NextFocus = True
        Me.CheckBox1.Location = New System.Drawing.Point(19, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(135, 33)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "محاسبه موجودی"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cmdFind
        '
        Me.cmdFind.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdFind.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFind.Location = New System.Drawing.Point(721, 33)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(67, 35)
        Me.cmdFind.TabIndex = 1
        Me.cmdFind.Text = "جستجو"
        Me.cmdFind.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(946, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(60, 29)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "جستجو:"
        '
        'txtFind
        '
        Me.txtFind.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFind.IS_NextFocus = False
        Me.txtFind.IS_Number = ESH.Tools.Textbox.Noe_Text.All
        Me.txtFind.IS_Validate = False
        Me.txtFind.Location = New System.Drawing.Point(794, 33)
        Me.txtFind.MaxLength = 150
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(146, 36)
        Me.txtFind.TabIndex = 0
        '
        'Frm_A_Kala
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(1018, 650)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.MSH)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GRP)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_A_Kala"
        Me.Text = "كالاهاي موجود در انبار"
        Me.GroupBox1.ResumeLayout(False)
        Me.GRP.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdExit As System.Windows.Forms.Button
    Friend WithEvents ToltHelp As System.Windows.Forms.ToolTip
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GRP As System.Windows.Forms.GroupBox
    Friend WithEvents TRV As System.Windows.Forms.TreeView
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TMI_New As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Edit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMI_Delete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MSH As ESH.Tools.ESHDataGridView
    Friend WithEvents CheckBox1 As ESH.Tools.Checkbox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFind As ESH.Tools.Textbox
End Class
