<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_HS_Daem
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
        Me.lblSanad = New System.Windows.Forms.Label()
        Me.CMB_Level = New ESH.Tools.ComboBox()
        Me.txtSanad1 = New ESH.Tools.Textbox()
        Me.txtSanad2 = New ESH.Tools.Textbox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblSanad.Location = New System.Drawing.Point(352, 112)
        Me.lblSanad.Name = "lblSanad"
        Me.lblSanad.Size = New System.Drawing.Size(120, 24)
        Me.lblSanad.Text = "از سند / تا سند"
        Me.CMB_Level.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CMB_Level.Location = New System.Drawing.Point(112, 70)
        Me.CMB_Level.Name = "CMB_Level"
        Me.CMB_Level.Size = New System.Drawing.Size(230, 24)
        Me.txtSanad1.Location = New System.Drawing.Point(232, 112)
        Me.txtSanad1.Name = "txtSanad1"
        Me.txtSanad1.Size = New System.Drawing.Size(110, 24)
        Me.txtSanad2.Location = New System.Drawing.Point(112, 112)
        Me.txtSanad2.Name = "txtSanad2"
        Me.txtSanad2.Size = New System.Drawing.Size(110, 24)
        Me.CmdSave.Location = New System.Drawing.Point(372, 150)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.Text = "تاييد"
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdExit.Location = New System.Drawing.Point(12, 150)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.Text = "خروج"
        Me.AcceptButton = Me.CmdSave
        Me.CancelButton = Me.CmdExit
        Me.ClientSize = New System.Drawing.Size(484, 197)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSanad, Me.txtSanad1, Me.txtSanad2, Me.CMB_Level, Me.CmdSave, Me.CmdExit})
        Me.Name = "Frm_HS_Daem"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
                Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblSanad As System.Windows.Forms.Label
    Friend WithEvents CMB_Level As ESH.Tools.ComboBox
    Friend WithEvents txtSanad1 As ESH.Tools.Textbox
    Friend WithEvents txtSanad2 As ESH.Tools.Textbox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button
End Class
