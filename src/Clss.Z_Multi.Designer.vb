<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Multi
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGW = New System.Windows.Forms.DataGridView
        Me.CmdSNew = New System.Windows.Forms.Button
        Me.CmdSDelete = New System.Windows.Forms.Button
        Me.CmdSEdit = New System.Windows.Forms.Button
        Me.cmdRefresh = New System.Windows.Forms.Button
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGW
        '
        Me.DGW.AllowDrop = True
        Me.DGW.AllowUserToAddRows = False
        Me.DGW.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Azure
        Me.DGW.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DGW.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.DGW.ColumnHeadersHeight = 35
        Me.DGW.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGW.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DGW.Location = New System.Drawing.Point(107, 5)
        Me.DGW.MultiSelect = False
        Me.DGW.Name = "DGW"
        Me.DGW.RowHeadersWidth = 25
        Me.DGW.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGW.RowTemplate.Height = 25
        Me.DGW.RowTemplate.ReadOnly = True
        Me.DGW.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGW.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGW.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGW.ShowEditingIcon = False
        Me.DGW.Size = New System.Drawing.Size(521, 180)
        Me.DGW.TabIndex = 18
        '
        'CmdSNew
        '
        Me.CmdSNew.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSNew.Location = New System.Drawing.Point(3, 5)
        Me.CmdSNew.Name = "CmdSNew"
        Me.CmdSNew.Size = New System.Drawing.Size(102, 35)
        Me.CmdSNew.TabIndex = 19
        Me.CmdSNew.Text = "ثبت جديد"
        Me.CmdSNew.UseVisualStyleBackColor = False
        '
        'CmdSDelete
        '
        Me.CmdSDelete.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdSDelete.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSDelete.Location = New System.Drawing.Point(3, 103)
        Me.CmdSDelete.Name = "CmdSDelete"
        Me.CmdSDelete.Size = New System.Drawing.Size(102, 35)
        Me.CmdSDelete.TabIndex = 21
        Me.CmdSDelete.Text = "حذف ثبت"
        Me.CmdSDelete.UseVisualStyleBackColor = False
        '
        'CmdSEdit
        '
        Me.CmdSEdit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.CmdSEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.CmdSEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSEdit.Location = New System.Drawing.Point(3, 55)
        Me.CmdSEdit.Name = "CmdSEdit"
        Me.CmdSEdit.Size = New System.Drawing.Size(102, 35)
        Me.CmdSEdit.TabIndex = 20
        Me.CmdSEdit.Text = "اصلاح ثبت"
        Me.CmdSEdit.UseVisualStyleBackColor = False
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRefresh.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefresh.Location = New System.Drawing.Point(3, 150)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(102, 35)
        Me.cmdRefresh.TabIndex = 22
        Me.cmdRefresh.Text = "اصلاح مبلغ"
        Me.cmdRefresh.UseVisualStyleBackColor = False
        '
        'Z_Multi
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.DGW)
        Me.Controls.Add(Me.CmdSNew)
        Me.Controls.Add(Me.CmdSDelete)
        Me.Controls.Add(Me.CmdSEdit)
        Me.Name = "Z_Multi"
        Me.Size = New System.Drawing.Size(629, 188)
        CType(Me.DGW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents DGW As System.Windows.Forms.DataGridView
    Friend WithEvents CmdSNew As System.Windows.Forms.Button
    Friend WithEvents CmdSDelete As System.Windows.Forms.Button
    Friend WithEvents CmdSEdit As System.Windows.Forms.Button
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button

End Class
