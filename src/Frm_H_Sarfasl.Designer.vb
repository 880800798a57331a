<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_H_Sarfasl
    Inherits ESH.Tools.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DGW = New System.Windows.Forms.DataGridView()
        Me.TextFind = New ESH.Tools.Textbox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdSelect = New System.Windows.Forms.Button()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdEdit = New System.Windows.Forms.Button()
        Me.CmdDelete = New System.Windows.Forms.Button()
        Me.CmdHesab = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        Me.DGW.ReadOnly = True
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGW.Name = "DGW"
        Me.TextFind.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextFind.Name = "TextFind"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.CmdSelect, Me.CmdNew, Me.CmdEdit, Me.CmdDelete, Me.CmdHesab, Me.CmdExit})
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(640, 60)
        Me.CmdSelect.Location = New System.Drawing.Point(532, 18)
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(100, 35)
        Me.CmdSelect.Text = "انتخاب"
        Me.CmdNew.Location = New System.Drawing.Point(426, 18)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(100, 35)
        Me.CmdNew.Text = "جديد"
        Me.CmdEdit.Location = New System.Drawing.Point(320, 18)
        Me.CmdEdit.Name = "CmdEdit"
        Me.CmdEdit.Size = New System.Drawing.Size(100, 35)
        Me.CmdEdit.Text = "اصلاح"
        Me.CmdDelete.Location = New System.Drawing.Point(214, 18)
        Me.CmdDelete.Name = "CmdDelete"
        Me.CmdDelete.Size = New System.Drawing.Size(100, 35)
        Me.CmdDelete.Text = "حذف"
        Me.CmdHesab.Location = New System.Drawing.Point(108, 18)
        Me.CmdHesab.Name = "CmdHesab"
        Me.CmdHesab.Size = New System.Drawing.Size(100, 35)
        Me.CmdHesab.Text = "حسابهاي مرتبط"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(4, 18)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.Text = "خروج"
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(640, 500)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.TextFind)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Frm_H_Sarfasl"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "تعريف سرفصل"
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents TextFind As ESH.Tools.Textbox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdEdit As System.Windows.Forms.Button
    Friend WithEvents CmdDelete As System.Windows.Forms.Button
    Friend WithEvents CmdHesab As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
