''' <summary>
''' The treasury's cheque lists (issued and received cheques): the record list of Frm_MSH with the
''' caller's search condition. The received cheques' list also runs the operations on the chosen
''' cheque (its button "عمليات" or the grid's own menu): to the bank or passed on (Frm_K_V_Bank), passed
''' or bounced (Frm_K_Vosol through MDL_K_Vosol), each with its treasury and accounting voucher.
''' </summary>
Public Class Frm_K_MSH
    Inherits Frm_MSH
    Friend WithEvents CMS_V As New ContextMenuStrip With {.RightToLeft = RightToLeft.Yes}
    Friend WithEvents Mt_V_Hesab As New ToolStripMenuItem("انتقال به بانك") With {.Name = "Mt_V_Hesab"}
    Friend WithEvents Mt_V_Kharj As New ToolStripMenuItem("انتقال به ديگري") With {.Name = "Mt_V_Kharj"}
    Friend WithEvents Mt_V_Vosol As New ToolStripMenuItem("پاس چك") With {.Name = "Mt_V_Vosol"}
    Friend WithEvents Mt_V_Barghasht As New ToolStripMenuItem("برگشت چك") With {.Name = "Mt_V_Barghasht"}
    Friend WithEvents CmdOpr As New Button With {.Text = "عمليات", .FlatStyle = FlatStyle.Flat, .Location = New Point(236, 21), .Size = New Size(100, 35)}

    Public Sub New(ByVal cNoe_Form As Z_SH.Ze_Noe_Main, Optional ByVal Find_SQL As String = "")
        MyBase.New(cNoe_Form, False, Nothing, Find_SQL)
        If cNoe_Form <> Z_SH.Ze_Noe_Main.zn_K_V_Check Then Exit Sub
        CMS_V.Items.AddRange(New ToolStripItem() {Mt_V_Hesab, Mt_V_Kharj, Mt_V_Vosol, Mt_V_Barghasht})
        DGW.ContextMenuStrip = CMS_V
        GroupBox1.Controls.Add(CmdOpr)
    End Sub

    ''' <summary>The chosen cheque's state (Code_K_Noe).</summary>
    Private Function State() As Integer
        Return Val(E_Data.Find_Data(Me, "Select Code_K_Noe From K_V_Check Where Code_VC = " & Current_Code()) & "")
    End Function

    Private Sub CmdOpr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdOpr.Click
        CMS_V.Show(CmdOpr, 0, CmdOpr.Height)
    End Sub

    ''' <summary>
    ''' What the state allows: a cheque in hand (guarantee, dated, on demand) every operation; one at
    ''' the bank its transfer again, the pass and the bounce; one passed on its transfer again and the
    ''' bounce; an ended cheque none.
    ''' </summary>
    Private Sub CMS_V_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMS_V.Opening
        Dim S As Integer = State()
        Dim In_Hand As Boolean = S = Zen_Noe_Check.v_Entezami OrElse S = Zen_Noe_Check.v_Modat OrElse S = Zen_Noe_Check.v_Naghd
        Mt_V_Hesab.Enabled = In_Hand OrElse S = Zen_Noe_Check.V_Hesab
        Mt_V_Kharj.Enabled = In_Hand OrElse S = Zen_Noe_Check.V_Kharj
        Mt_V_Vosol.Enabled = In_Hand OrElse S = Zen_Noe_Check.V_Hesab
        Mt_V_Barghasht.Enabled = In_Hand OrElse S = Zen_Noe_Check.V_Kharj OrElse S = Zen_Noe_Check.V_Hesab
    End Sub

    ''' <summary>
    ''' The transfers open Frm_K_V_Bank with their kind (a cheque already there edits its transfer);
    ''' the pass and the bounce open Frm_K_Vosol with the kind that the state and the operation make:
    ''' passed + 11, bounced + 14 on 100 for a cheque in the cash box, on its state less 10 for one
    ''' passed on (V_Kharj_Barghasht) or at the bank (V_Hesab_Vosol, V_Hesab_Barghasht).
    ''' </summary>
    Private Sub Mt_V_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_V_Hesab.Click, Mt_V_Kharj.Click, Mt_V_Vosol.Click, Mt_V_Barghasht.Click
        If Current_Code() = 0 Then Exit Sub
        Dim S As Integer = State()
        Select Case sender.Name
            Case Mt_V_Hesab.Name, Mt_V_Kharj.Name
                Dim Noe As Zen_Noe_Check = IIf(sender.Name = Mt_V_Hesab.Name, Zen_Noe_Check.V_Hesab, Zen_Noe_Check.V_Kharj)
                MDL_Form_Load(Me, New Frm_K_V_Bank(S = Noe), Current_Code(), CStr(CInt(Noe)), True, True)
            Case Else
                MDL_K_Vosol(Me, IIf(S < Zen_Noe_Check.V_Kharj, 100, S - 10) + IIf(sender.Name = Mt_V_Vosol.Name, 11, 14), Current_Code(), False, sender.Text)
        End Select
        SMA()
    End Sub
End Class
