Public Class Frm_HS_Match
    Public TableCode As Long
    Public TableName As String
    Public Name_View_Daftar As String
    Public zTop As Long, zLeft As Long

    ''' <summary>
    ''' Search cursor and group counter shared by the CMD_TFind clicks: XI and XJ are the outer and
    ''' inner row indexes where the next search resumes, and xC numbers the pairs found so far. SMA
    ''' resets all three, and so does a search that finds nothing.
    ''' </summary>
    Private XI, XJ, xC As Long

#Region " Form "

    Private Sub FrmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        MSH.xCon = E_Data.Con

        ' A zero zTop or zLeft leaves the form at its default position.
        If zTop <> 0 Then Me.Top = CInt(zTop)
        If zLeft <> 0 Then Me.Left = CInt(zLeft)

        ComboBox2.SelectedIndex = 0

    End Sub


    Private Sub DGW_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the grid for the mode chosen in ComboBox2 and clears the totals and search state,
    ''' so earlier checks and pair colors are dropped.
    ''' </summary>
    Sub SMA()
        Dim XSH As String

        Dim KM_Nx As Boolean
        XSH = ""

        Me.Width = 1050

        '================================================================================
        TxtBed.Clear()
        TxtBes.Clear()
        TxtBed2.Clear()
        XI = 0 : XJ = 0 : xC = 0

        ' Index 0 lists every row, index 1 only rows that already have a match ID, and index 2
        ' only unmatched rows. Only index 2 shows the checkbox column and the match and find
        ' buttons.
        Select Case ComboBox2.SelectedIndex
            Case 0
                KM_Nx = False
                cmdDelete.Visible = True
                cmdTatbigh.Visible = False
                CMD_TFind.Visible = False
                XSH = " Where Code_S > 0 AND ID_SS > 0 "
            Case 1
                KM_Nx = False
                cmdTatbigh.Visible = False
                cmdDelete.Visible = True
                CMD_TFind.Visible = False
                XSH = " Where Code_S > 0 AND ID_Mach is not Null "
            Case 2
                KM_Nx = True
                cmdTatbigh.Visible = True
                cmdDelete.Visible = False
                CMD_TFind.Visible = True
                XSH = " Where Code_S > 0 AND ID_Mach is Null "
        End Select

        ' Column positions that the rest of the class depends on: 0 is the checkbox, 4 is debit, 5
        ' is credit, 9 is ID_Mach and 10 (the last) is ID_SS. Sorting by Bed + Bes keeps rows with
        ' equal amounts close together.
        Dim strsql As String = "Select Cast(0 as bit) as [انتخاب], Code_S as [سند], Date_S as [تاريخ سند], " & _
                               "Sharh as [شرح سند], Bed as [بدهكار] , Bes as [بستانكار],Code_Pr as [پروژه]," & _
                               "Code_Hz as [مركز هزينه],dbo.HS_Noe_Send(Source) as [منبع],ID_Mach as [تطبيق],ID_SS From " & _
                               Name_View_Daftar & XSH & " Order by Bed + Bes"
        MSH.Initialize(strsql, True, "4", "5")
        MSH.ReadOnly(0) = False

        MSH.Resize_Grid("30,50,80,300,100,100,30,30,50,30")

        ' ID_SS is hidden but still read by cmdTatbigh_Click to build the update.
        MSH.Columns(MSH.Columns.Count - 1).Visible = False
        ' cmdTatbigh_Click and Counter exit when this column is hidden, so checking rows only
        ' counts in unmatched mode.
        MSH.Columns(0).Visible = KM_Nx

        MSH.Grid.FilterRow.Cells(6).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(7).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(8).Column.FilterEditType = Janus.Windows.GridEX.FilterEditType.Combo
        MSH.Grid.FilterRow.Cells(0).Column.ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
        MSH.Grid.FilterRow.Cells(0).Column.EditType = Janus.Windows.GridEX.EditType.CheckBox
        MSH.Grid.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleRows


    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        If cmdDelete.Visible = False Then Exit Sub

        ' Column 9 holds ID_Mach, so a current row with no match ID has nothing to remove.
        If Val(ESH_Public.Null_Load(MSH.CurrentValue(9))) = 0 Then Exit Sub

        If E_Error.MDL_MsgBox("تطبيق انتخابي حذف شود؟", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Yes_No) = vbYes Then

            ' Clears the ID for every row in the same match group, not just the current row.
            If E_Data.Sql_Command(Me, " Update HS_SSanad Set ID_Mach = Null Where ID_Mach = " & Val(MSH.CurrentValue(9))) = False Then Exit Sub

            Call SMA()
        End If

    End Sub

    Private Sub cmdTatbigh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTatbigh.Click
        Dim ZBed As Int64, ZBes As Int64, Cnt_Mach As Long, Cnt_Veld As Long
        Dim SS_Txt As String = "", I As Int32

        If cmdTatbigh.Visible = False Then Exit Sub

        If MSH.Columns(0).Visible = False Then Exit Sub

        ' Sums debit and credit over the checked rows and collects their ID_SS values.
        For I = 0 To MSH.RowCount - 1

            If MSH.Rows(I).Cells(0).Value = True Then
                Cnt_Mach = Cnt_Mach + 1
                ZBed = ZBed + Mdl_Price_Format_Val(MSH.Rows(I).Cells(4).Value)

                Cnt_Veld = Cnt_Veld + 1
                ZBes = ZBes + Mdl_Price_Format_Val(MSH.Rows(I).Cells(5).Value)

                SS_Txt = SS_Txt & "," & MSH.Rows(I).Cells(MSH.Columns.Count - 1).Value

            End If

        Next

        If Cnt_Mach = 0 Then Exit Sub

        ' Checked rows must balance. For example, a row with debit 500 plus a row with credit 500
        ' gives 500 = 500 and passes, while debit 500 against credit 400 is rejected.
        If ZBed <> ZBes Then
            E_Error.MDL_MsgBox("اقلام انتخابي شما تراز نمي باشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Critical)
            Exit Sub
        End If

        If E_Error.MDL_MsgBox("اقلام انتخابي تطبيق شوند؟", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Yes_No) <> vbYes Then Exit Sub

        ' The new group ID comes from E_Data.Max_Data over ID_Mach and is written to every checked
        ' ID_SS in a single update.
        Dim Code_Match As Long = E_Data.Max_Data(Me, "HS_SSanad", "ID_Mach", 1)

        If E_Data.Sql_Command(Me, " Update HS_SSanad Set ID_Mach = " & Code_Match & " Where ID_SS in (" & Mid(SS_Txt, 2) & ")") = False Then Exit Sub

        E_Error.MDL_MsgBox("تطبيق با موفقيت انجام شد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info)

        Call SMA()

    End Sub

    ''' <summary>
    ''' Looks for a row whose debit equals another row's credit, starting from where the previous
    ''' click stopped.
    ''' </summary>
    Private Sub CMD_TFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_TFind.Click
        Dim Ix As Long, Jx As Long, Mch As Boolean

        ESH_Public.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")

        For Ix = XI To MSH.RowCount - 1

            If Mdl_Price_Format_Val(MSH.Rows(Ix).Cells(4).Value) > 0 Then

                ' For every Ix, the inner loop starts at XJ, not at 0.
                For Jx = XJ To MSH.RowCount - 1
                    If MSH.Rows(Ix).Cells(4).Value = MSH.Rows(Jx).Cells(5).Value Then
                        Mch = True
                        ' GoTo leaves both loops at once, so Ix and Jx still point at the matched
                        ' pair.
                        GoTo Exti
                    End If

                Next

            End If

        Next

Exti:
        ESH_Public.Mdl_Wait_Remove(Me)

        ' The next click resumes after the pair. For example, a pair at rows 3 and 7 makes the
        ' next search start with Ix = 4 and Jx = 8.
        XI = Ix + 1
        XJ = Jx + 1

        If Mch = True Then

            ' The group number is written only to the grid's ID_Mach column, not to the database.
            ' The pair's checkboxes are also set, so cmdTatbigh_Click can then save it.
            xC += 1

            MSH.Grid.Row = Jx
            MSH.Grid.Select()

            MSH.Rows(Ix).BeginEdit()
            MSH.Rows(Ix).Cells(0).Value = 1
            MSH.Rows(Ix).Cells(MSH.Columns.Count - 2).Value = xC
            MSH.Rows(Ix).EndEdit()

            MSH.Rows(Jx).BeginEdit()
            MSH.Rows(Jx).Cells(0).Value = 1
            MSH.Rows(Jx).Cells(MSH.Columns.Count - 2).Value = xC
            MSH.Rows(Jx).EndEdit()

            Dim MyColor As Color
            Randomize()
            MyColor = ColorTranslator.FromWin32(CInt(Rnd() * 10000000))
            ' Colors every row whose ID_Mach cell equals xC with a random color, which marks this
            ' pair apart from earlier ones.
            MSH.Row_Style(MSH.Columns.Count - 2, Janus.Windows.GridEX.ConditionOperator.Equal, xC, , , MyColor)

        Else
            E_Error.MDL_MsgBox("اقلام مشابه ديگري پيدا نشد", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_Info)
            XI = 0 : XJ = 0 : xC = 0

        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Call SMA()
    End Sub

    ''' <summary>
    ''' Shows the debit and credit totals of the checked rows and their absolute difference.
    ''' </summary>
    Private Sub Counter()
        Dim Zbd As Double = 0, Zbs As Double = 0
        Dim ZW As Double
        Dim I As Int32
        If MSH.Columns(0).Visible = False Then Exit Sub

        For I = 0 To MSH.Rows.Length - 1
            If MSH.Rows(I).Cells(0).Value = True Then
                Zbd = Zbd + Mdl_Price_Format_Val(Me.MSH.Rows(I).Cells(4).Value)
                Zbs = Zbs + Mdl_Price_Format_Val(Me.MSH.Rows(I).Cells(5).Value)
            End If
        Next
        Me.TxtBed.z_Price = Zbd
        Me.TxtBes.z_Price = Zbs
        ZW = Math.Abs(Zbd - Zbs)
        Me.TxtBed2.z_Price = ZW
        ' The difference takes the color of the larger side. On a tie it takes the credit color.
        If Zbd > Zbs Then
            Me.TxtBed2.ForeColor = Me.TxtBed.ForeColor
        Else
            Me.TxtBed2.ForeColor = Me.TxtBes.ForeColor
        End If
    End Sub

    Private Sub MSH_CellValueChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles MSH.CellValueChanged
        Dim ret As Int32
        ret = MSH.CurrentRowIndex
        ' Moving to row 0 and back commits the pending checkbox edit, so UpdateData and Counter
        ' see the new value.
        MSH.Grid.Row = 0
        MSH.Grid.Row = ret
        MSH.Grid.UpdateData()
        Call Counter()
    End Sub

End Class
