''' <summary>
''' Shows, in the grid DGW, the accounts linked to one header, where TableCode is the header code
''' (Code_SF). The caller sets TableCode and TableName before showing the form. SMA builds the
''' query, adds the optional name filter held in StrFind, and reloads the grid. Digits typed in the
''' grid jump to a matching account code. Any other printable key goes into TextFind, whose change
''' rebuilds the filter and reloads the grid. New links are added through a dialog, and a link is
''' deleted only when no HS_SSanad row uses it.
''' </summary>
Public Class Frm_H_Sarfasl_H

  Public TableName As String
  Public TableCode As Long
  Public MainIsSelect As Boolean
  Private EditMode As Boolean = False
  Private Find_Num As String
  Private StrFind As String

  Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
  End Sub

  Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
    Me.Close()
  End Sub

  Public Sub New()
    Me.InitializeComponent()
  End Sub

  Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    ' The form must be shown with an owner, since its position is taken from Owner's left and top.
    Me.Left = CInt((Me.Owner.Left - 35))
    Me.Top = CInt((Me.Owner.Top + 35))
    Me.Text = "ارتباط حساب به سرفصل" & " / " & TableName
    SMA()
  End Sub

  Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextFind.KeyPress
    If e.KeyChar = Chr(13) Then
      If (sender.Name = TextFind.Name) Then
        DGW.Focus()
      End If
    End If
  End Sub

  Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
    If Not RALVELIN_User.Mdl_User_New() Then Exit Sub
    If Not RALVELIN_User.Mdl_User_FormS("Frm_H_Sarfasl", True) Then Exit Sub
    Dim Frm As New Frm_H_Sarfasl_H_New
    Frm.TableCode = TableCode
    ' The grid is reloaded only when the dialog returns Yes.
    If Frm.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then SMA()
  End Sub

  Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
    Select Case e.KeyCode
      Case Keys.Enter
        ' Enter opens the new-link dialog only while CmdNew is visible, and is consumed either
        ' way.
        If CmdNew.Visible Then CmdNew_Click(CmdNew, Nothing)
        e.Handled = True

    End Select
  End Sub
  Public Sub SMA()

    Dim Str As String = ""
    ' StrFind stays empty until TextFind changes, so the first load lists every link for the
    ' header, numbered by ascending Code_H.
    Str = "Select ROW_NUMBER() OVER(ORDER BY Code_H) as 'radif',Code_H, dbo.H_Name_Hesab(Code_H,' / ') As name_Kol FROM dbo.H_Sarfasl_H Where Code_SF = " & TableCode & StrFind
    ' If loading fails, the method stops here and the column headers and widths are left unset.
    If Not E_Data.SMA(Me, DGW, Str, -1, -1) Then Exit Sub

    DGW.Refresh()
    With DGW
      .Columns(0).HeaderText = "رديف"
      .Columns(1).HeaderText = "كد حساب"
      .Columns(2).HeaderText = "نام حساب"

      .Columns(0).Width = 40
      .Columns(1).Width = 100
      .Columns(2).Width = 390
    End With
    DGW.Focus()
    If DGW.Rows.Count > 0 Then DGW.Rows(0).Selected = True
    ' The Down and Up keystrokes go to the focused grid, moving the current cell away and back.
    SendKeys.Send("{DOWN}")
    SendKeys.Send("{UP}")

  End Sub

  Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress

    If IsNumeric(e.KeyChar.ToString) Then
      ' اگر از کاراکتر  "CHR(8)"  یعنی پاک کردن استفاده نشده باشد روند زیر عمل می کند '
      Find_Num = Find_Num + e.KeyChar.ToString
      ' در صورتی که تایمر یک فعال شده باشد آن را غیر فعال کنید '
      Timer1.Enabled = False
      ' و الان آن را فعال کنید تا یک ثانیه شمارش کند و سپس تابع ختم شود '
      Timer1.Enabled = True
      Dim i As Integer
      ' The first row in grid order wins. For example, if Find_Num is "12", a two-digit code must
      ' equal "12", while a longer code such as "1205" matches on its first two characters.
      For i = 0 To DGW.RowCount - 1
        If Find_Num.Length = DGW.Rows(i).Cells(1).Value.ToString.Length Then
          If DGW.Rows(i).Cells(1).Value = Find_Num Then
            DGW.CurrentCell = DGW.Rows(i).Cells(1)
            DGW.Rows(i).Selected = True
            Exit For
          End If
        Else
          If Find_Num = Mid(DGW.Rows(i).Cells(1).Value.ToString, 1, Find_Num.Length) Then
            DGW.CurrentCell = DGW.Rows(i).Cells(1)
            DGW.Rows(i).Selected = True
            Exit For
          End If
        End If
      Next i
    Else
      ' Backspace removes the last character from TextFind, and that change reloads the grid
      ' through TextChanged.
      If e.KeyChar = Chr(8) Then
        If TextFind.Text.Length < 1 Then
          TextFind.Clear()
        Else
          TextFind.Text = Mid(TextFind.Text, 1, TextFind.Text.Length - 1)
        End If
      Else
        ' Escape, Tab, Enter and these control characters are dropped so they never reach the
        ' filter text.
        If e.KeyChar = Chr(27) Or e.KeyChar = Chr(14) Or e.KeyChar = Chr(5) Or e.KeyChar = Chr(4) Or e.KeyChar = Chr(6) Or e.KeyChar = Chr(13) Or e.KeyChar = Chr(9) Then Exit Sub
        TextFind.Text = TextFind.Text & e.KeyChar
      End If
    End If
  End Sub

  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

    ' Clearing the buffer makes the next digit start a new code search.
    Find_Num = Nothing
    Timer1.Enabled = False
  End Sub

  Private Sub CmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFind.Click
    SMA()
  End Sub

  Private Sub TextFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextFind.TextChanged
    StrFind = Nothing
    ' Quotes are doubled before the text goes into the LIKE pattern. Every edit reloads the grid
    ' at once.
    StrFind = " And dbo.H_Name_Hesab(Code_H,' / ') like '%" & TextFind.Text.Replace("'", "''") & "%'"
    SMA()
  End Sub

  Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
    If Not RALVELIN_User.Mdl_User_FormS("Frm_H_Sarfasl", True) Then Exit Sub
    If DGW.RowCount <= 0 Then Exit Sub
    If Not RALVELIN_User.Mdl_User_Delete() Then Exit Sub

    ' Deletion is refused while any HS_SSanad row uses this account code under this header.
    If E_Data.Find_Data(Me, "Select Count(*) From HS_SSanad Where Code_H ='" & Convert.ToString(DGW.CurrentRow.Cells(1).Value).Replace("'", "''") & "' And Code_SF =" & TableCode) > 0 Then
      E_Error.MDL_MsgBox("این حساب و سرفصل مورد استفاده قرار گرفته اند و ارتباط آنها قابل حذف نمی باشد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Warning, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.OK)
      Exit Sub
    End If
    ' The grid is reloaded only when MsgBox_Delete returns True.
    If E_Data.MsgBox_Delete(Me, "H_Sarfasl_H", "Code_SF", CStr(TableCode), " AND Code_H = '" & Convert.ToString(DGW.CurrentRow.Cells(1).Value).Replace("'", "''") & "'", " آيا مايل به حذف ارتباط " & DGW.CurrentRow.Cells(2).Value & " به سرفصل " & TableName, True, False) Then SMA()
  End Sub

End Class
