Imports Sarresid

' Purchase return from the menu.
Public Class ReturnTests
    ' Saved and printed: the print of an invoice shows its lines in the report window. Under Mono an
    ' error that a form lets through closes every window without a message (SystemInformation.
    ' UserInteractive is False there, so Application.OnThreadException calls Application.Exit).
    <Fact>
    Public Sub Purchase_Return_From_The_Menu_Is_Saved_And_Printed()
        ' A purchase invoice 115411 of 10 units is saved with its voucher so that a return has
        ' something to refer to. Both codes are dropped first so the numbers are free.
        InventoryJobsTests.Seed()
        InventoryJobsTests.Negative_Stock()
        StockJobsTests.Drop_Faktor(125411) : StockJobsTests.Drop_Faktor(115411)
        Dim FK As Frm_A_Faktor = InventoryJobsTests.Invoice(Zen_Noe_Faktor.F_Kharid, 10)
        InventoryJobsTests.Save_With_Voucher(FK)
        FK.Close()
        ' Lines stays -1 unless the timer sees the print window, so the final assertion also shows
        ' whether printing happened. The window named HS_A_FF is shown modally from cmdPrint and
        ' blocks the code that clicked it. That is why a 50 ms timer reads it instead. The timer
        ' stops itself before reading, so the window is handled once.
        Dim Lines As Integer = -1
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim R As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Name = "HS_A_FF" AndAlso F.Modal)
                                If R Is Nothing Then Exit Sub
                                Tm.Stop()
                                ' The row count comes from the DataTable kept in the Tag of the
                                ' first control on the invoice-lines tab, not from the grid's
                                ' visible rows.
                                Lines = CType(R.Controls.OfType(Of TabControl).First.TabPages.Cast(Of TabPage).First(Function(P) P.Text = "اقلام فاكتور").Controls(0).Tag, DataTable).Rows.Count
                                R.Close()
                            End Sub
        ' The nested handlers follow the windows in the order the menu opens them. First comes the
        ' invoice list L, whose CmdNew opens the picker P, where invoice 115411 is selected. Then
        ' comes the return invoice BK, which takes 3 units, answers its voucher form with CmdSave
        ' and prints. The menu click after the handlers starts the whole chain.
        On_Modal(Of Frm_A_MSH)(Sub(L)
                                  On_Modal(Of Frm_A_MSH)(Sub(P)
                                                            P.DGW.CurrentCell = P.DGW.Rows.Cast(Of DataGridViewRow).First(Function(R) Val(R.Cells("Code_F").Value & "") = 115411).Cells(0)
                                                            P.CmdSelect.PerformClick()
                                                            On_Modal(Of Frm_A_Faktor)(Sub(BK)
                                                                                         InventoryJobsTests.Invoice_Line(BK, 115411, 3)
                                                                                         On_Modal(Of Frm_HS_Auto)(Sub(A) A.CmdSave.PerformClick())
                                                                                         Tm.Start()
                                                                                         BK.cmdPrint.PerformClick()
                                                                                     End Sub)
                                                        End Sub)
                                  L.CmdNew.PerformClick()
                              End Sub)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_A_B_Kharid.PerformClick()
        Tm.Stop()
        ' The return 125411 must point back to 115411 through Code_F_B. The printed report must
        ' hold exactly one line, the single goods line of the return.
        Assert.Equal("115411", E_Data.Find_Data(Nothing, "Select Code_F_B From A_Faktor Where Code_F = 125411") & "")
        Assert.Equal(1, Lines)
    End Sub
End Class
