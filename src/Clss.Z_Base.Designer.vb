<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Base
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
        Me.lblName = New System.Windows.Forms.Label
        Me.CmdSelect = New System.Windows.Forms.Button
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblName.Name = "lblName"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdSelect
        '
        Me.CmdSelect.Dock = System.Windows.Forms.DockStyle.Right
        Me.CmdSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdSelect.Name = "CmdSelect"
        Me.CmdSelect.Size = New System.Drawing.Size(28, 30)
        Me.CmdSelect.TabStop = False
        Me.CmdSelect.Tag = "..."
        Me.CmdSelect.Text = "..."
        '
        'txtCode
        '
        Me.txtCode.Dock = System.Windows.Forms.DockStyle.Right
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(80, 30)
        Me.txtCode.TabIndex = 0
        '
        'lblCaption
        '
        Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(90, 30)
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Z_Base
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.CmdSelect)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.lblCaption)
        Me.Name = "Z_Base"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(350, 30)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents CmdSelect As System.Windows.Forms.Button
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label

End Class
