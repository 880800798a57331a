<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Prv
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
        Me.PPC = New System.Windows.Forms.PrintPreviewControl()
        Me.PDoc = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CmdPrint = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PPC
        '
        Me.PPC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PPC.Document = Me.PDoc
        Me.PPC.Name = "PPC"
        Me.PPC.TabIndex = 0
        Me.PPC.Zoom = 1.0R
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CmdPrint)
        Me.Panel1.Controls.Add(Me.CmdExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 45)
        Me.Panel1.TabIndex = 1
        '
        'CmdPrint
        '
        Me.CmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdPrint.Location = New System.Drawing.Point(112, 5)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(100, 35)
        Me.CmdPrint.TabIndex = 0
        Me.CmdPrint.Text = "چاپ"
        '
        'CmdExit
        '
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.Location = New System.Drawing.Point(6, 5)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 1
        Me.CmdExit.Text = "خروج"
        '
        'Frm_Prv
        '
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.PPC)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Frm_Prv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Text = "پيش نمايش چاپ"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PPC As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents PDoc As System.Drawing.Printing.PrintDocument
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
