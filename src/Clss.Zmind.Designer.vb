<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zmind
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
        Me.lblCaption = New System.Windows.Forms.Label
        Me.CmdClose = New System.Windows.Forms.Button
        Me.CmdMax = New System.Windows.Forms.Button
        Me.CmdMin = New System.Windows.Forms.Button
        Me.CmdHelp = New System.Windows.Forms.Button
        Me.CmdGraphic = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblCaption
        '
        Me.lblCaption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmdClose
        '
        Me.CmdClose.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(28, 28)
        Me.CmdClose.TabStop = False
        Me.CmdClose.Tag = "..."
        Me.CmdClose.Text = "X"
        '
        'CmdMax
        '
        Me.CmdMax.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdMax.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdMax.Name = "CmdMax"
        Me.CmdMax.Size = New System.Drawing.Size(28, 28)
        Me.CmdMax.TabStop = False
        Me.CmdMax.Tag = "..."
        Me.CmdMax.Text = "□"
        '
        'CmdMin
        '
        Me.CmdMin.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdMin.Name = "CmdMin"
        Me.CmdMin.Size = New System.Drawing.Size(28, 28)
        Me.CmdMin.TabStop = False
        Me.CmdMin.Tag = "..."
        Me.CmdMin.Text = "_"
        '
        'CmdHelp
        '
        Me.CmdHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdHelp.Name = "CmdHelp"
        Me.CmdHelp.Size = New System.Drawing.Size(28, 28)
        Me.CmdHelp.TabStop = False
        Me.CmdHelp.Tag = "..."
        Me.CmdHelp.Text = "?"
        '
        'CmdGraphic
        '
        Me.CmdGraphic.Dock = System.Windows.Forms.DockStyle.Left
        Me.CmdGraphic.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdGraphic.Name = "CmdGraphic"
        Me.CmdGraphic.Size = New System.Drawing.Size(28, 28)
        Me.CmdGraphic.TabStop = False
        Me.CmdGraphic.Tag = "..."
        Me.CmdGraphic.Text = "*"
        '
        'Zmind
        '
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdMax)
        Me.Controls.Add(Me.CmdMin)
        Me.Controls.Add(Me.CmdHelp)
        Me.Controls.Add(Me.CmdGraphic)
        Me.Name = "Zmind"
        Me.Size = New System.Drawing.Size(400, 28)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdMax As System.Windows.Forms.Button
    Friend WithEvents CmdMin As System.Windows.Forms.Button
    Friend WithEvents CmdHelp As System.Windows.Forms.Button
    Friend WithEvents CmdGraphic As System.Windows.Forms.Button

End Class
