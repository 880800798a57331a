<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_A_Radif_Base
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CMB_Code = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CMB_Ravesh = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDarsad = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CMB_Noe = New System.Windows.Forms.ComboBox()
        Me.CmdSave = New System.Windows.Forms.Button()
        Me.CmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(300, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 25)
        Me.Label1.TabIndex = 0
        '
        'CMB_Code
        '
        Me.CMB_Code.Location = New System.Drawing.Point(20, 20)
        Me.CMB_Code.Name = "CMB_Code"
        Me.CMB_Code.Size = New System.Drawing.Size(270, 25)
        Me.CMB_Code.TabIndex = 1
        Me.CMB_Code.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(300, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "روش محاسبه"
        '
        'CMB_Ravesh
        '
        Me.CMB_Ravesh.Location = New System.Drawing.Point(20, 55)
        Me.CMB_Ravesh.Name = "CMB_Ravesh"
        Me.CMB_Ravesh.Size = New System.Drawing.Size(270, 25)
        Me.CMB_Ravesh.TabIndex = 3
        Me.CMB_Ravesh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(300, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "مبلغ/درصد"
        '
        'txtDarsad
        '
        Me.txtDarsad.Location = New System.Drawing.Point(20, 90)
        Me.txtDarsad.Name = "txtDarsad"
        Me.txtDarsad.Size = New System.Drawing.Size(270, 25)
        Me.txtDarsad.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(300, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 25)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "نوع"
        '
        'CMB_Noe
        '
        Me.CMB_Noe.Location = New System.Drawing.Point(20, 125)
        Me.CMB_Noe.Name = "CMB_Noe"
        Me.CMB_Noe.Size = New System.Drawing.Size(270, 25)
        Me.CMB_Noe.TabIndex = 7
        Me.CMB_Noe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CmdSave
        '
        Me.CmdSave.Location = New System.Drawing.Point(300, 225)
        Me.CmdSave.Name = "CmdSave"
        Me.CmdSave.Size = New System.Drawing.Size(100, 35)
        Me.CmdSave.TabIndex = 10
        Me.CmdSave.Text = "ذخیره"
        Me.CmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        '
        'CmdExit
        '
        Me.CmdExit.Location = New System.Drawing.Point(20, 225)
        Me.CmdExit.Name = "CmdExit"
        Me.CmdExit.Size = New System.Drawing.Size(100, 35)
        Me.CmdExit.TabIndex = 11
        Me.CmdExit.Text = "خروج"
        Me.CmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Frm_A_Radif_Base
        '
        Me.ClientSize = New System.Drawing.Size(420, 280)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CMB_Code)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CMB_Ravesh)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtDarsad)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CMB_Noe)
        Me.Controls.Add(Me.CmdSave)
        Me.Controls.Add(Me.CmdExit)
        Me.CancelButton = Me.CmdExit
        Me.Name = "Frm_A_Radif_Base"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CMB_Code As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CMB_Ravesh As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDarsad As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CMB_Noe As System.Windows.Forms.ComboBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents CmdExit As System.Windows.Forms.Button

End Class
