Imports System.Drawing.Printing
''' <summary>
''' The program's report preview: every table of the report's data on its own page of a grid, printed
''' through the print preview with the report's title, and the bar chart of a view.
''' </summary>
Module Mdls_Report
    ''' <summary>
    ''' The print button fills these four fields just before the preview opens, and Rpt_PrintPage
    ''' reads them on every page; Rpt_Row carries the next data row from one page to the next.
    ''' </summary>
    Private Rpt_Title As String
    Private Rpt_Head As String
    Private Rpt_Table As DataTable
    Private Rpt_Row As Integer
    ''' <summary>Shows the report Name_Report of DS under the title Onvan; IS_Head puts the company and today's date above it.</summary>
    Public Function Mdl_Reprot_Load(ByVal Meform As Form, ByVal DS As DataSet, ByVal Name_Report As String, ByVal Onvan As String, Optional ByVal IS_Head As Boolean = True, Optional ByVal x2 As Boolean = True, Optional ByVal x3 As Boolean = True, Optional ByVal x4 As Boolean = True, Optional ByVal x5 As String = "", Optional ByVal Code_SF As Long = 0, Optional ByVal x7 As String = "") As Boolean
        ' A missing or empty data set returns False without building a form.
        If DS Is Nothing OrElse DS.Tables.Count = 0 Then Return False
        Dim F As New Form With {.Text = Onvan, .Name = Name_Report, .RightToLeft = System.Windows.Forms.RightToLeft.Yes, .RightToLeftLayout = True, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterParent}
        Dim TAB As New TabControl With {.Dock = DockStyle.Fill}
        For Each xTable As DataTable In DS.Tables
            ' Tag keeps the grid's DataTable so that the print handler can read it back from the
            ' selected tab.
            Dim DGW As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = xTable, .ReadOnly = True, .AllowUserToAddRows = False, .Tag = xTable}
            Dim PG As New TabPage(xTable.TableName)
            PG.Controls.Add(DGW)
            TAB.TabPages.Add(PG)
        Next
        Dim CmdPrint As New Button With {.Text = "چاپ", .Dock = DockStyle.Top, .Height = 32}
        AddHandler CmdPrint.Click, Sub()
                                       Rpt_Title = Onvan
                                       Rpt_Head = IIf(IS_Head, Company_Name & "   " & MeDate, "")
                                       ' Controls(0) is the only control added to each tab page,
                                       ' so the table printed is the one shown in the selected
                                       ' tab.
                                       Rpt_Table = TAB.SelectedTab.Controls(0).Tag
                                       ' Restarting at row 0 makes each new preview begin with the
                                       ' first data row.
                                       Rpt_Row = 0
                                       Dim PD As New PrintDocument
                                       AddHandler PD.PrintPage, AddressOf Rpt_PrintPage
                                       Dim PV As New PrintPreviewDialog With {.Document = PD}
                                       PV.ShowDialog(F)
                                   End Sub
        F.Controls.Add(TAB)
        F.Controls.Add(CmdPrint)
        ' ShowDialog blocks until the window is closed, so True is returned only after the user
        ' closes it.
        F.ShowDialog(Meform)
        Return True
    End Function
    Private Sub Rpt_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim xFont As New Font("Tahoma", 8)
        Dim xRTL As New StringFormat(StringFormatFlags.DirectionRightToLeft)
        Dim R As Rectangle = e.MarginBounds
        Dim Y As Single = R.Top
        ' Each column gets an equal share of the margin width, for example 650 / 5 = 130; Max(1,
        ' …) keeps a table with no columns from dividing by zero.
        Dim W As Single = R.Width / Math.Max(1, Rpt_Table.Columns.Count)
        Dim H As Single = xFont.GetHeight(e.Graphics) + 4
        e.Graphics.DrawString(Rpt_Title, New Font("Tahoma", 12, FontStyle.Bold), Brushes.Black, New RectangleF(R.Left, Y, R.Width, 24), xRTL)
        Y += 24
        If Rpt_Head <> "" Then e.Graphics.DrawString(Rpt_Head, xFont, Brushes.Black, New RectangleF(R.Left, Y, R.Width, H), xRTL) : Y += H
        ' Cells starts with the column names, so the first pass of the loop draws a header row at
        ' the top of every page.
        Dim Cells(Rpt_Table.Columns.Count - 1) As String
        For I As Integer = 0 To Rpt_Table.Columns.Count - 1
            Cells(I) = Rpt_Table.Columns(I).ColumnName
        Next
        ' Each pass draws the current Cells, then loads the next data row into them; the loop
        ' stops when the rows run out or another line would pass the bottom margin.
        Do
            ' Columns run from the right edge, as the page is read.
            For I As Integer = 0 To Cells.Length - 1
                ' I = 0 gives the rightmost cell, R.Right - W, and each later column sits one
                ' width further to the left.
                Dim C As New RectangleF(R.Right - (I + 1) * W, Y, W, H)
                e.Graphics.DrawRectangle(Pens.Gray, C.X, C.Y, C.Width, C.Height)
                e.Graphics.DrawString(Cells(I), xFont, Brushes.Black, C, xRTL)
            Next
            Y += H
            If Rpt_Row >= Rpt_Table.Rows.Count Then Exit Do
            For I As Integer = 0 To Cells.Length - 1
                Cells(I) = Convert.ToString(Rpt_Table.Rows(Rpt_Row)(I))
            Next
            Rpt_Row += 1
        Loop While Y + H <= R.Bottom
        ' The print system calls this handler again while rows remain, and that page is rebuilt
        ' from the header as well.
        e.HasMorePages = Rpt_Row < Rpt_Table.Rows.Count
    End Sub
    ''' <summary>The bar chart of the view Name_View: its first column is the amount (in Vahed), the others name the bar.</summary>
    Public Sub MDL_Chart_Load(ByVal Meform As Form, ByVal Name_View As String, ByVal IS_Show As Boolean, ByVal Vahed As String)
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Meform, DS, "Select * From " & Name_View, Nothing, "DB") Then Exit Sub
        Dim DT As DataTable = DS.Tables("DB")
        ' The query still runs when IS_Show is False; a False flag or an empty result shows no
        ' chart.
        If Not IS_Show Or DT.Rows.Count = 0 Then Exit Sub
        Dim F As New Form With {.Text = Meform.Text & " (" & Vahed & ")", .RightToLeft = System.Windows.Forms.RightToLeft.Yes, .Size = New Size(900, 600), .StartPosition = FormStartPosition.CenterParent, .BackColor = Color.White}
        AddHandler F.Paint, Sub(sender As Object, e As PaintEventArgs)
                                ' Starting at 1 keeps the scale from dividing by zero and draws
                                ' amounts below 1 against 1.
                                Dim xMax As Double = 1
                                For Each DR As DataRow In DT.Rows
                                    xMax = Math.Max(xMax, Math.Abs(Val(Convert.ToString(DR(0)))))
                                Next
                                ' Each row gets an equal band of the height left after 10 px at
                                ' the top and bottom.
                                Dim H As Single = (F.ClientSize.Height - 20) / DT.Rows.Count
                                Dim xWidth As Single = F.ClientSize.Width / 2
                                For I As Integer = 0 To DT.Rows.Count - 1
                                    Dim xName As String = ""
                                    ' The label joins the columns from index 2 on, so column 1
                                    ' never appears in it.
                                    For J As Integer = 2 To DT.Columns.Count - 1
                                        xName &= Convert.ToString(DT.Rows(I)(J)) & " "
                                    Next
                                    Dim xPrice As Double = Val(Convert.ToString(DT.Rows(I)(0)))
                                    ' The bar length is the amount's share of the largest amount
                                    ' times half the width; with xMax 200, amount -50 and a width
                                    ' of 800, the bar is 100 px and red.
                                    e.Graphics.FillRectangle(IIf(xPrice < 0, Brushes.IndianRed, Brushes.SteelBlue), 10, 10 + I * H, CSng(xWidth * Math.Abs(xPrice) / xMax), Math.Max(1, H - 4))
                                    ' The label starts 20 px past the half-width point, to the
                                    ' right of the longest possible bar.
                                    e.Graphics.DrawString(xName & Mdl_Price_Format(xPrice), F.Font, Brushes.Black, xWidth + 20, 10 + I * H)
                                Next
                            End Sub
        ' Bar sizes are taken from ClientSize, so the chart is repainted whenever the window is
        ' resized.
        AddHandler F.Resize, Sub() F.Invalidate()
        F.ShowDialog(Meform)
    End Sub
End Module
