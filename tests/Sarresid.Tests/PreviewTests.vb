Imports Sarresid

' The report preview (Frm_Prv) on this machine, which has no printer. Codes 77xx.
Public Class PreviewTests
    ' The cash report from the menu: the preview shows its page, with the rows and their total, in
    ' place of the print preview (which has no page without a printer).
    <Fact>
    Public Sub Cash_Report_Shows_Its_Page_Without_A_Printer()
        Behind_Lock.Open()
        Assert.True(Mdl_UserCheck(Load_Form, 1, 1, 1, "123", False))
        Exec("Delete From K_Naghd Where Code_KN In (7701,7702)")
        Exec("Delete From K_Sandogh Where Code_HS = 7701")
        Exec("Insert Into K_Sandogh(Code_HS,Onvan_HS,Name_HS,Min_Price,Max_Price,Code_H_SMJ,BGN) Values(7701,@p0,@p0,0,0,@p1,1)", "صندوق 7701", "")
        For Each C As Integer In {7701, 7702}
            Exec("Insert Into K_Naghd(Code_KN,Date_KN,Price,Code_HS,Babat,BGN,Code_K_Noe,Code_KS) Values(@p0,@p1,@p2,7701,@p1,1,30,0)", C, MeDate, C * 10)
        Next
        Dim Page As Bitmap = Nothing, Rows As Integer
        On_Modal(Of Frm_K_G_Report)(Sub(R)
                                        On_Modal(Of Frm_Prv)(Sub(P)
                                                                 ' A print preview without a printer says so in a box of its own: that box is closed.
                                                                 Application.OpenForms.Cast(Of Form).Where(Function(X) X.Text = "Error").ToList.ForEach(Sub(X) X.Close())
                                                                 Page = P.Controls.OfType(Of FlowLayoutPanel).SelectMany(Function(B) B.Controls.OfType(Of PictureBox)).Select(Function(X) X.Image).FirstOrDefault
                                                                 Rows = P.Report.Select("Code_KN In (7701,7702)").Length
                                                             End Sub)
                                        R.CMB_Report.SelectedIndex = 2
                                        R.CmdReport.PerformClick()
                                    End Sub)
        Sarresid.My.MyProject.Forms.MdiMainForm.Mt_K_G_Report.PerformClick()
        Assert.True(Page IsNot Nothing, E_Error.Last_Message)
        Assert.Equal(2, Rows)
        ' Below the title and the headings, the rows and the total are drawn in black.
        Assert.Contains(Enumerable.Range(140, 40), Function(Y) Enumerable.Range(100, 600).Any(Function(X) Page.GetPixel(X, Y).GetBrightness < 0.3))
    End Sub
End Class
