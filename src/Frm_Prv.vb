Imports System.Drawing.Printing
''' <summary>
''' Print preview of a report: the rows of the view or table the caller built (read at once, since
''' callers drop their temporary objects as soon as the preview returns), drawn page by page with
''' the caption, the caller's filter text and the column totals.
''' </summary>
Public Class Frm_Prv
    Public TableCode As Long
    Public TableName As String
    Public Noe_Report As Integer
    Public Str_Filter As String
    ''' <summary>The report's rows.</summary>
    Public Report As New DataTable
    Private P_Row As Integer

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Source is the report's view or table; for a cheque's history (zn_K_Ghardesh) it is the
    ''' condition on the treasury vouchers that name the cheque. SQL_Order is the caller's sort.
    ''' Without a source the caller gives the rows (Report).
    ''' </summary>
    Public Sub New(ByVal zCaption As String, ByVal cNoe_Report As Integer, ByVal Source As String, Optional ByVal cStr_Filter As String = "", Optional ByVal zTop As Long = 0, Optional ByVal zLeft As Long = 0, Optional ByVal SQL_Order As String = "")
        InitializeComponent()
        Me.Text = zCaption
        Noe_Report = cNoe_Report
        Str_Filter = cStr_Filter
        Me.Top = zTop
        Me.Left = zLeft
        Dim DS As New DataSet
        If Source <> Nothing AndAlso E_Data.Open_Data(Me, DS, Report_SQL(cNoe_Report, Source, SQL_Order), Nothing, "DB") Then Report = DS.Tables("DB")
    End Sub

    Public Shared Function Report_SQL(ByVal cNoe_Report As Integer, ByVal Source As String, ByVal SQL_Order As String) As String
        If cNoe_Report = Zen_Noe_Prv.zn_K_Ghardesh Then Return "Select * From K_Sanad " & Source & IIf(SQL_Order = Nothing, " Order By Date_KS,Code_KS", " " & SQL_Order)
        Return "Select * From " & Source & " " & SQL_Order
    End Function

    ''' <summary>True for the columns that carry amounts or quantities: numbers that are not codes,
    ''' kinds, row numbers, states or serials.</summary>
    Public Shared Function IS_Sum_Column(ByVal Col As DataColumn) As Boolean
        Select Case Type.GetTypeCode(Col.DataType)
            Case TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
            Case Else
                Return False
        End Select
        For Each P As String In {"Code", "ID", "Noe", "radif", "BGN", "BGM", "Level", "SN", "Atf", "Kind", "Zarib", "Darsad", "Ravesh"}
            If Col.ColumnName.StartsWith(P, StringComparison.OrdinalIgnoreCase) Then Return False
        Next
        Return True
    End Function

    ''' <summary>The totals line: the sum of each amount column, Nothing under the others.</summary>
    Public Function Sum_Row() As Object()
        Dim S(Report.Columns.Count - 1) As Object
        For i As Integer = 0 To Report.Columns.Count - 1
            If IS_Sum_Column(Report.Columns(i)) Then
                Dim T As Decimal = 0
                For Each R As DataRow In Report.Rows
                    If Not IsDBNull(R(i)) Then T += CDec(R(i))
                Next
                S(i) = T
            End If
        Next
        Return S
    End Function

    Private Sub PDoc_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PDoc.BeginPrint
        P_Row = 0
    End Sub

    ''' <summary>Draws one page, columns from right to left, and the totals after the last row.</summary>
    Private Sub PDoc_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PDoc.PrintPage
        Dim G As Graphics = e.Graphics, B As Rectangle = e.MarginBounds
        Dim F As New Font("Tahoma", 8), FB As New Font("Tahoma", 10, FontStyle.Bold)
        Dim SF As New StringFormat(StringFormatFlags.DirectionRightToLeft Or StringFormatFlags.NoWrap)
        SF.Trimming = StringTrimming.EllipsisCharacter
        Dim H As Single = F.GetHeight(G) + 4, Y As Single = B.Top
        G.DrawString(Me.Text, FB, Brushes.Black, New RectangleF(B.Left, Y, B.Width, FB.GetHeight(G)), SF)
        Y += FB.GetHeight(G) + 2
        If Str_Filter <> Nothing Then G.DrawString(Str_Filter, F, Brushes.Black, New RectangleF(B.Left, Y, B.Width, H), SF) : Y += H
        Dim N As Integer = Math.Max(Report.Columns.Count, 1), W As Single = B.Width / N
        Dim Line = Sub(Cells As Object(), Bold As Boolean)
                       For i As Integer = 0 To Report.Columns.Count - 1
                           Dim Rc As New RectangleF(B.Right - (i + 1) * W, Y, W, H)
                           G.DrawRectangle(Pens.Gray, Rc.X, Rc.Y, Rc.Width, Rc.Height)
                           Dim V As Object = Cells(i)
                           Dim Tx As String = If(V Is Nothing OrElse IsDBNull(V), "", If(TypeOf V Is Decimal OrElse TypeOf V Is Double, Format(V, "#,##0.##"), V.ToString))
                           G.DrawString(Tx, If(Bold, FB, F), Brushes.Black, Rc, SF)
                       Next
                       Y += H
                   End Sub
        Line(Report.Columns.Cast(Of DataColumn).Select(Function(c) CObj(c.ColumnName)).ToArray, True)
        Do While P_Row < Report.Rows.Count AndAlso Y + 2 * H <= B.Bottom
            Line(Report.Rows(P_Row).ItemArray, False)
            P_Row += 1
        Loop
        If P_Row < Report.Rows.Count Then
            e.HasMorePages = True
        Else
            Line(Sum_Row(), True)
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>The report's pages as PDoc_PrintPage draws them, on A4 pictures (in hundredths of an
    ''' inch, as a printer's page, with a margin of one inch).</summary>
    Private Function Pages() As List(Of Bitmap)
        Dim L As New List(Of Bitmap), Page As New Rectangle(0, 0, 827, 1169), E As PrintPageEventArgs
        PDoc_BeginPrint(PDoc, Nothing)
        Do
            L.Add(New Bitmap(Page.Width, Page.Height))
            Dim G As Graphics = Graphics.FromImage(L.Last)
            G.Clear(Color.White)
            E = New PrintPageEventArgs(G, Rectangle.Inflate(Page, -100, -100), Page, Nothing)
            PDoc_PrintPage(PDoc, E)
            G.Dispose()
        Loop While E.HasMorePages
        Return L
    End Function

    ''' <summary>Without a printer the print preview refuses to draw (it only says so in a box): the pages
    ''' show as pictures in its place. Printing still goes through the print dialog.</summary>
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If PDoc.PrinterSettings.IsValid Then Exit Sub
        Dim Box As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .BackColor = PPC.BackColor}
        For Each B As Bitmap In Pages()
            Box.Controls.Add(New PictureBox With {.Image = B, .SizeMode = PictureBoxSizeMode.AutoSize})
        Next
        PPC.Visible = False
        Controls.Add(Box)
        Box.BringToFront()
    End Sub

    Public Sub CmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPrint.Click
        Dim D As New PrintDialog
        D.Document = PDoc
        If D.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then PDoc.Print()
    End Sub
End Class
