' Lists each A_T_Anbar row with a running number, its code, name, Date_BGN and the latest Date_F
' among A_Faktor records that have detail lines for that Code_AN. SMA fills the grid on load and
' again after each drill-down. Enter or cmdNext hands the selected code to MDL_Form_SMA through
' the shared A_R_Anbar value.
Imports ESH.Tools
Imports ESH.Public

Public Class Frm_A_Rialy
    Inherits ESH.Tools.Form

    Public TableCode As Long
    Public TableName As String

    Private Sub FrmClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(sender As Object, e As EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SMA()

        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub
    Sub SMA()
        Dim Sql As String = ""
        Sql = "Select ROW_NUMBER() OVER(ORDER BY A_T_Anbar.Code_AN) as 'radif',A_T_Anbar.Code_AN,Name_AN,Date_BGN, (Select Max(Date_F) From A_Faktor Inner Join A_Faktor_DTL On A_Faktor.Code_F = A_Faktor_DTL.Code_F AND A_Faktor_DTL.Code_AN = A_T_Anbar.Code_AN) From A_T_Anbar Order By A_T_Anbar.Code_AN"
        ' When loading fails, column setup is skipped, because the grid may have no columns.
        If Not E_Data.SMA(Me, DGW, Sql, -1, -1) Then Exit Sub

        With DGW
            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد انبار"
            .Columns(2).HeaderText = "نام انبار"
            .Columns(3).HeaderText = "تاريخ قطعي شده"
            .Columns(4).HeaderText = "آخرين سند"

            ' Widths add up to 94% of the grid, so a 1000-pixel grid gives 50, 50, 400, 220 and
            ' 220.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.05
            .Columns(2).Width = .Width * 0.4
            .Columns(3).Width = .Width * 0.22
            .Columns(4).Width = .Width * 0.22
        End With
    End Sub

    Public Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
        If DGW.Rows.Count <= 0 Then Exit Sub
        If cmdNext.Visible = False Then Exit Sub

        Dim Code_F As Long = Val(DGW.CurrentRow.Cells(1).Value)
        ' Val gives 0 for an empty or non-numeric cell, so such rows are ignored.
        If Code_F = 0 Then Exit Sub

        ' A_R_Anbar holds the code only for this call and is reset to 0 afterwards.
        A_R_Anbar = Code_F
        Mdls_Sarresid.MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_A_Rialy, False, False, Nothing, Nothing)
        A_R_Anbar = 0
        SMA()
    End Sub
    Private Sub DGW_KeyDown(sender As Object, e As KeyEventArgs) Handles DGW.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key handled stops the grid's own Enter move to the next row, so
            ' CurrentRow is still the row the user chose.
            e.Handled = True
            cmdNext_Click(cmdNext, Nothing)
        End If
    End Sub
End Class
