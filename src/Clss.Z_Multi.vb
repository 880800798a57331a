''' <summary>
''' A user control that lists the rows of the table named by z_Filde_Name in the DGW grid and lets
''' the user add, edit, delete or overwrite them. Each button builds an SQL statement, runs it
''' through E_Data.Sql_Command and, on success, calls SMA to reload the grid. SMA recomputes Mandeh
''' and raises z_Changhe. z_Noe decides whether an amount is written to the Bed column or the Bes
''' column, and z_tmp_Price and z_tmp_Matn supply the values for new rows and for the refresh
''' overwrite. z_Filde_Name must be set before any button or SMA runs, since every statement is
''' built around it.
''' </summary>
Public Class Z_Multi
#Region "Dim"
    ''' <summary>
    ''' kChecks, kPNaghd, kVKharj and kInternet write amounts to Bed, while kDNaghd, kVCheck and
    ''' kVariz write them to Bes.
    ''' </summary>
    Public Enum Ze_Noe_KS_Form
        kChecks = 1
        kPNaghd = 2
        kDNaghd = 3
        kVCheck = 4
        kVKharj = 5
        kVariz = 6
        kInternet = 7
    End Enum
    ''' <summary>
    ''' Holds the table name that is concatenated into every SELECT, INSERT and UPDATE in this
    ''' class.
    ''' </summary>
    Private x_Filde_Name
    Private x_Noe As Ze_Noe_KS_Form
    ''' <summary>
    ''' Running total of the grid's amount column, rebuilt by SMA before z_Changhe is raised.
    ''' </summary>
    Public Mandeh As Double
    ''' <summary>
    ''' Raised only at the end of a successful SMA reload, so listeners can read Mandeh.
    ''' </summary>
    Public Event z_Changhe(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised first in CmdSNew_Click and cmdRefresh_Click, before their permission and row checks,
    ''' so a handler can update z_tmp_Price and z_tmp_Matn before they are read.
    ''' </summary>
    Public Event z_New_Click(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Target total for the entries; CmdSNew_Click subtracts the existing amounts from it to
    ''' suggest the next amount.
    ''' </summary>
    Private x_tmp_Price As Double = 0
    Private x_tmp_Matn As String = ""
    Public Property z_Filde_Name() As String
        Get
            Return x_Filde_Name
        End Get
        Set(ByVal value As String)
            x_Filde_Name = value
        End Set
    End Property
    Public Property z_tmp_Matn() As String
        Get
            Return x_tmp_Matn
        End Get
        Set(ByVal value As String)
            x_tmp_Matn = value
        End Set
    End Property
    Public Property z_tmp_Price() As Double
        Get
            Return x_tmp_Price
        End Get
        Set(ByVal value As Double)
            x_tmp_Price = value
        End Set
    End Property
    Public Property z_Noe() As Ze_Noe_KS_Form
        Get
            Return x_Noe
        End Get
        Set(ByVal value As Ze_Noe_KS_Form)
            x_Noe = value
        End Set
    End Property

#End Region
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Dim local_MP As Form = Me.FindForm()
        local_MP = Nothing
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Dim local_MP As Form = Me.FindForm()
    End Sub
    ''' <summary>
    ''' Key presses on the control are passed to MouseKeybord.MDL_Hot_key.
    ''' </summary>
    Private Sub Z_Multi_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        MouseKeybord.MDL_Hot_key(sender, e)
    End Sub
    ''' <summary>
    ''' Spaces three buttons of equal height evenly. For example, Height 130 with buttons of height
    ''' 25 gives a gap of (130-100)/3 = 10, so Edit sits at 35 and Delete at 70.
    ''' </summary>
    Private Sub Z_Select_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim local_NH As Integer
        local_NH = (Me.Height - (CmdSEdit.Height * 4)) / 3
        CmdSEdit.Top = CmdSEdit.Height + local_NH
        CmdSDelete.Top = CmdSEdit.Top + CmdSEdit.Height + local_NH
    End Sub

    Public Sub Clear()
        ' Removes only the first binding, if there is one.
        If DGW.DataBindings.Count > 0 Then DGW.DataBindings.RemoveAt(0)
        DGW.Refresh()
    End Sub
    ''' <summary>
    ''' The confirmation shows the description from column 3, and the row is identified by the
    ''' hidden ID_KS in column 7; the grid reloads only when MsgBox_Delete returns True.
    ''' </summary>
    Sub CmdSDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSDelete.Click
        If DGW.RowCount = 0 Then Exit Sub
        If ESH_User.Mdl_User_Delete = False Then Exit Sub
        If E_Data.MsgBox_Delete(Me.FindForm, x_Filde_Name, "ID_KS", DGW.CurrentRow.Cells(7).Value, "", " آيا مايل به حذف " & vbCrLf & "'" & DGW.CurrentRow.Cells(3).Value & "'" & vbCrLf & " هستيد؟", True, False) = True Then
            Me.SMA()
        End If
    End Sub
    ''' <summary>
    ''' Copies the current row into the shared K_Sabt object by column position, matching the column
    ''' order of SMA's SELECT, and opens MDL_K_Sabt in edit mode.
    ''' </summary>
    Sub CmdSEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        If ESH_User.Mdl_User_Edit = False Then Exit Sub
        K_Sabt.Code_H = DGW.CurrentRow.Cells(1).Value
        K_Sabt.Sarfasl = ESH_Public.Null_Load(DGW.CurrentRow.Cells(2).Value)
        K_Sabt.Sharh = DGW.CurrentRow.Cells(3).Value
        K_Sabt.Price = MDL_Price_Format_Val(DGW.CurrentRow.Cells(4).Value)
        K_Sabt.Peoject = ESH_Public.Null_Load(DGW.CurrentRow.Cells(5).Value)
        K_Sabt.Hazine = ESH_Public.Null_Load(DGW.CurrentRow.Cells(6).Value)
        K_Sabt.ID = ESH_Public.Null_Load(DGW.CurrentRow.Cells(7).Value)
        Dim local_Bed As Double
        Dim local_Bes As Double
        ' The update runs only if the dialog is accepted and the row has a positive ID.
        If MDL_K_Sabt(Me.FindForm, False, 0, "") And K_Sabt.ID > 0 Then
            Dim local_SQL As String = ""
            ' If x_Noe is still 0, no case matches and both Bed and Bes stay 0.
            Select Case x_Noe
                Case Ze_Noe_KS_Form.kChecks, Ze_Noe_KS_Form.kPNaghd, Ze_Noe_KS_Form.kVKharj, Ze_Noe_KS_Form.kInternet
                    local_Bed = K_Sabt.Price
                    local_Bes = 0
                Case Ze_Noe_KS_Form.kDNaghd, Ze_Noe_KS_Form.kVCheck, Ze_Noe_KS_Form.kVariz
                    local_Bed = 0
                    local_Bes = K_Sabt.Price
            End Select

            local_SQL = "Update " & x_Filde_Name & " Set  "
            ' This no-op assignment lets every following clause start with a comma.
            local_SQL &= " ROWNUMBER= ROWNUMBER "
            local_SQL &= ", Code_H  ='" & Replace(K_Sabt.Code_H, "'", "''") & "' "
            ' A Sarfasl value of zero or non-numeric text is stored as null.
            local_SQL += ", Code_SF = " & IIf(Val(K_Sabt.Sarfasl) = 0, " null ", Val(K_Sabt.Sarfasl) & " ")
            local_SQL &= ", Sharh   ='" & Replace(K_Sabt.Sharh, "'", "''") & "' "
            local_SQL &= ", Bed   = " & local_Bed & " "
            local_SQL &= ", Bes   = " & local_Bes & " "
            local_SQL += ", Code_Pr = " & ESH_Public.Null_Save(K_Sabt.Peoject)
            local_SQL += ", Code_Hz = " & ESH_Public.Null_Save(K_Sabt.Hazine)
            local_SQL &= ", ID_Sys  = " & ID_SYS & " "
            ' Every insert and update in this class sets BGN to 1.
            local_SQL &= ", BGN = 1 "
            local_SQL &= " Where ID_KS = " & K_Sabt.ID

            If E_Data.Sql_Command(Me.FindForm, local_SQL, True, "", Nothing) Then
                Me.SMA()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens MDL_K_Sabt in new mode and suggests the amount still missing from z_tmp_Price.
    ''' </summary>
    Sub CmdSNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSNew.Click
        RaiseEvent z_New_Click(Me, Nothing)
        If ESH_User.Mdl_User_New = False Then Exit Sub
        CmdSNew.Focus()
        Dim local_Decs As Double
        Dim local_SumPriceStar As Double = 0
        Dim local_Matn As String
        local_Decs = 0
        local_Matn = ""
        local_Matn = z_tmp_Matn
        local_Decs = Me.z_tmp_Price
        If DGW.RowCount > 0 Then
            For iz As Integer = 0 To DGW.RowCount - 1 Step 1
                local_SumPriceStar += MDL_Price_Format_Val(DGW.Rows(iz).Cells(4).Value)
            Next
            ' For example, with z_tmp_Price at 1000 and existing rows of 300 and 200, the
            ' suggested amount is 500. With an empty grid the full z_tmp_Price is suggested.
            local_Decs = Me.z_tmp_Price - local_SumPriceStar
        End If
        If MDL_K_Sabt(Me.FindForm, True, local_Decs, local_Matn) Then
            Dim local_SQL As String = ""
            Dim local_Bed As Double
            Dim local_Bes As Double

            Select Case x_Noe
                Case Ze_Noe_KS_Form.kChecks, Ze_Noe_KS_Form.kPNaghd, Ze_Noe_KS_Form.kVKharj, Ze_Noe_KS_Form.kInternet
                    local_Bed = K_Sabt.Price
                    local_Bes = 0
                Case Ze_Noe_KS_Form.kDNaghd, Ze_Noe_KS_Form.kVCheck, Ze_Noe_KS_Form.kVariz
                    local_Bed = 0
                    local_Bes = K_Sabt.Price
            End Select

            local_SQL = "INSERT INTO " & x_Filde_Name & " (ROWNUMBER,Code_H,Code_SF,Sharh,Bed,Bes,Code_Pr,Code_Hz,ID_Sys,BGN) "
            local_SQL &= " VALUES( "
            ' ROWNUMBER is set to the current row count, so with 3 rows the new one gets 3.
            local_SQL += " " & DGW.RowCount
            local_SQL += ",'" & Replace(K_Sabt.Code_H, "'", "''") & "' "
            local_SQL += IIf(Val(K_Sabt.Sarfasl) = 0, ",null ", ", " & Val(K_Sabt.Sarfasl) & " ")
            local_SQL += ", '" & Replace(K_Sabt.Sharh, "'", "''") & "' "
            local_SQL += ", " & local_Bed & " "
            local_SQL += ", " & local_Bes & " "
            local_SQL += ", " & ESH_Public.Null_Save(K_Sabt.Peoject)
            local_SQL += ", " & ESH_Public.Null_Save(K_Sabt.Hazine)
            local_SQL += ", " & ID_SYS & " "
            local_SQL += ", 1)"

            If E_Data.Sql_Command(Me.FindForm, local_SQL, True, "", Nothing) Then
                Me.SMA()
            End If
        End If
    End Sub
    ''' <summary>
    ''' After confirmation, overwrites only the Sharh and the amount of the current row with
    ''' z_tmp_Matn and z_tmp_Price. All other columns are left unchanged.
    ''' </summary>
    Private Sub cmdRefresh_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefresh.Click
        RaiseEvent z_New_Click(Me, Nothing)
        If DGW.RowCount = 0 Then Exit Sub
        If E_Error.MDL_MsgBox("مایل به اصلاح مبلغ و شرح ثبت هستید؟" & vbCrLf & "شرح: " & Me.z_tmp_Matn & vbCrLf & "مبلغ: " & Me.z_tmp_Price, ESH.Error.ESH_Error.Noe_Msgbox.vbYesNo, "", ESH.Error.ESH_Error.Noe_Button.vbDefaultButton1) <> MsgBoxResult.Yes Then Exit Sub
        Dim local_SQL As String
        local_SQL = ""
        ' Also changes the shared K_Sabt.Price as a side effect.
        K_Sabt.Price = Me.z_tmp_Price
        Dim local_Bed As Double
        Dim local_Bes As Double
        Select Case x_Noe
            Case Ze_Noe_KS_Form.kChecks, Ze_Noe_KS_Form.kPNaghd, Ze_Noe_KS_Form.kVKharj, Ze_Noe_KS_Form.kInternet
                local_Bed = K_Sabt.Price
                local_Bes = 0
            Case Ze_Noe_KS_Form.kDNaghd, Ze_Noe_KS_Form.kVCheck, Ze_Noe_KS_Form.kVariz
                local_Bed = 0
                local_Bes = K_Sabt.Price
        End Select
        local_SQL = "Update " & x_Filde_Name & " Set  "
        local_SQL &= "  Sharh   ='" & Replace(Me.z_tmp_Matn, "'", "''") & "' "
        local_SQL &= ", Bed   = " & local_Bed & " "
        local_SQL &= ", Bes   = " & local_Bes & " "
        ' The row is identified by the hidden ID_KS column of the current grid row.
        local_SQL += " Where ID_KS = " & ESH_Public.Null_Load(DGW.CurrentRow.Cells(7).Value)
        If E_Data.Sql_Command(Me.FindForm, local_SQL, True, "", Nothing) Then
            Me.SMA()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the grid, sets column widths and headers, then recomputes Mandeh.
    ''' </summary>
    Sub SMA()
        Dim local_SQL As String = ""
        Dim local_Row As Long = 0
        If DGW.RowCount > 0 Then
            local_Row = DGW.CurrentRow.Index
        End If
        ' Column positions 1 to 7 are the cell indices used by the other methods. Bed+Bes gives
        ' the amount because every write here sets one of the two to 0.
        local_SQL = "Select ROW_NUMBER() OVER(ORDER BY RowNumber) as 'radif',Code_H,Code_SF,Sharh,Bed+Bes,Code_Pr,Code_HZ,ID_KS from " & x_Filde_Name & " Order By RowNumber"
        ' If loading fails, Mandeh is left unchanged and z_Changhe is not raised.
        If E_Data.SMA(Me.FindForm, DGW, local_SQL, 4, -1) = False Then Exit Sub
        With DGW
            ' The visible columns take 93% of the grid width between them.
            .Columns(0).Width = .Width * 0.05
            .Columns(1).Width = .Width * 0.15
            .Columns(2).Width = .Width * 0.08
            .Columns(3).Width = .Width * 0.4
            .Columns(4).Width = .Width * 0.15
            .Columns(5).Width = .Width * 0.05
            .Columns(6).Width = .Width * 0.05

            .Columns(7).Visible = False

            .Columns(0).HeaderText = "رديف"
            .Columns(1).HeaderText = "كد حساب"
            .Columns(2).HeaderText = "سرفصل"
            .Columns(3).HeaderText = "شرح ثبت"
            .Columns(4).HeaderText = "مبلغ"
            .Columns(5).HeaderText = "پروژه"
            .Columns(6).HeaderText = "هزينه"
            .Columns(7).HeaderText = "ID_KS"
        End With
        DGW.Focus()
        Mandeh = 0
        If DGW.Rows.Count > 0 Then
            DGW.Rows(0).Selected = True
            ' Adds up column 4 into Mandeh and appends each row's description to K_Sharh_Sabt.
            For I_Row_Mandeh As Integer = 0 To DGW.RowCount - 1
                Mandeh += MDL_Price_Format_Val(DGW.Rows(I_Row_Mandeh).Cells(4).Value)
                K_Sharh_Sabt.Add(DGW.Rows(I_Row_Mandeh).Cells(3).Value)
            Next I_Row_Mandeh
        End If
        RaiseEvent z_Changhe(Me, Nothing)
    End Sub
End Class
