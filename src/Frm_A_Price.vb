' A dialog that edits one row of A_Price_List. When TableCode is positive, the load handler reads
' that row into the controls and saving runs an UPDATE keyed by it; when TableCode is zero, saving
' runs an INSERT. Choosing an item in Z_S_Kala fetches its newest stored prices, or the A_T_Kala
' values if it has none, into the Z_Price boxes and lbl_Date, shows lbl_Mojodi, and for a new row
' copies those prices into the editable boxes. CmdSave is enabled or disabled by that lookup, and
' DialogResult becomes Yes only after a successful write.
Imports System.Data.SqlClient
Public Class Frm_A_Price
    ''' <summary>
    ''' A positive value edits that ID_Price and a zero value inserts a new row; Frm_Load and S_Data
    ''' act only on these cases.
    ''' </summary>
    Public TableCode As Int64
    Public TableName As String
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub New()
        InitializeComponent()
        Z_Date1.Reset()
        ' This is the default end date, which L_Data replaces when an existing row is loaded.
        Z_Date2.Text = "1400/12/29"
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If TableCode > 0 Then L_Data()
    End Sub
    '***************************************** Click
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Because of this guard, the save runs only while CmdSave is shown and enabled, and
        ' Z_S_Kala_Z_Change disables CmdSave when its lookups fail.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' An item is required, and of the price boxes only txt_Price_1 is validated before saving.
        If Z_S_Kala.Text = Nothing Then : E_Error.EmptyError(Z_S_Kala, Z_S_Kala.z_Caption, "") : Exit Sub : End If
        If Not txt_Price_1.Check_Validate(Nothing, True) Then : Exit Sub : End If

        ' Yes is set only on a successful write; on failure the form stays open with its entries
        ' intact.
        If S_Data() = True Then Me.DialogResult = System.Windows.Forms.DialogResult.Yes
    End Sub
    '***************************************** Load Table
    Sub L_Data()
        ' Any error jumps to L0 and is reported, and fields already filled keep their new values.
        On Error GoTo L0
        Dim DT As New DataSet

        If E_Data.Open_Data(Me, DT, "Select * from A_Price_List Where ID_Price = " & TableCode, Nothing, "DB") = False Then Exit Sub
        With DT.Tables("DB")
            ' With no matching row, the controls keep the defaults set in New.
            If .Rows.Count = 0 Then Exit Sub
            Z_S_Kala.z_ID = .Rows(0).Item("Code_K")
            txt_Price_1.text = Val(.Rows(0).Item("Price_1"))
            txt_Price_2.text = Val(.Rows(0).Item("Price_2"))
            txt_Price_3.text = Val(.Rows(0).Item("Price_3"))
            Z_Date1.Text = .Rows(0).Item("Date_AZ")
            Z_Date2.Text = .Rows(0).Item("Date_TA")
        End With
        Exit Sub
L0:     : E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    '********************************************************************************* S_Data
    Private Function S_Data() As Boolean
        Dim SQL As String = Nothing
        ' TableCode selects UPDATE or INSERT, while the parameter list below is the same for both.
        Select Case TableCode
            Case Is > 0 'Update
                SQL = "UPDATE A_Price_List SET " & _
                "Code_K=@Code_K," & _
                "Price_1=@Price_1," & _
                "Price_2=@Price_2," & _
                "Price_3=@Price_3," & _
                "Date_AZ=@Date_AZ," & _
                "Date_TA=@Date_TA," & _
                "Code_User=@Code_User," & _
                "BGN=@BGN," & _
                "Date_Update=getdate() " & _
                " WHERE ID_Price = @STID "

            Case Is = 0 'Insert
                SQL = "INSERT INTO A_Price_List ("
                SQL += "Code_K,Price_1,Price_2,Price_3,Date_AZ,Date_TA,Code_User,BGN,Date_Update"
                SQL += ") Values ("
                SQL += "@Code_K,@Price_1,@Price_2,@Price_3,@Date_AZ,@Date_TA,@Code_User,@BGN,Getdate()"
                SQL += ")"

        End Select
        '-------------Add Parametr
        Dim PR As New RALVELIN.Data.Databank.RALVELIN_ParametrCollection
        ' @STID is added for both statements, but only the UPDATE refers to it.
        PR.Add("@STID", SqlDbType.Int, TableCode, False, 0)
        PR.Add("@Code_K", SqlDbType.Int, Val(Z_S_Kala.z_ID), False, 0)
        PR.Add("@Price_1", SqlDbType.Int, txt_Price_1.z_Price, False, 0)
        PR.Add("@Price_2", SqlDbType.Int, txt_Price_2.z_Price, False, 0)
        PR.Add("@Price_3", SqlDbType.Int, txt_Price_3.z_Price, False, 0)
        PR.Add("@Date_AZ", SqlDbType.Char, Z_Date1.Text, False, 0)
        PR.Add("@Date_TA", SqlDbType.Char, Z_Date2.Text, False, 0)
        ' BGN is written as 1 on every insert and update.
        PR.Add("@BGN", SqlDbType.TinyInt, 1, False, 0)
        PR.Add("@Code_User", SqlDbType.Int, RALVELIN_User.z_User.Code_User, False, 0)
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, PR.Params, True, 0) = True Then
            Return True
        Else
            Return False
        End If
    End Function
    '*********************************************************************************
    Private Sub Z_S_Kala_Z_Change(ByVal sender As Object) Handles Z_S_Kala.Z_Change
        Dim DT As New DataTable
        ' Sorting by Date_Ta descending puts the latest price in row 0; if the query fails, saving
        ' is disabled.
        If E_Data.Open_Data(Me, DT, "SELECT Price_1,Price_2,Price_3,Date_Az From A_Price_List " & _
            "Where Code_K = " & Val(Z_S_Kala.z_ID) & " Order By Date_Ta Desc", True) = False Then CmdSave.Enabled = False : Exit Sub
        If DT.Rows.Count = 0 Then
            ' The item has no price rows, so the A_T_Kala prices are read instead, with '' as the
            ' fourth column so lbl_Date is left blank.
            DT = New DataTable
            If E_Data.Open_Data(Me, DT, "SELECT Price_Pish,Price_Pish_2,Price_Pish_3,'' From A_T_Kala " & _
                "Where Code_K = " & Val(Z_S_Kala.z_ID), True) = False Then CmdSave.Enabled = False : Exit Sub
        End If
        CmdSave.Enabled = True
        ' If both queries return no rows, saving stays enabled but the Z_Price boxes and labels
        ' keep their earlier values.
        If DT.Rows.Count > 0 Then
            Z_Price_1.z_Price = Val(RALVELIN_Public.Null_Load(DT.Rows(0).Item(0)))
            Z_Price_2.z_Price = Val(RALVELIN_Public.Null_Load(DT.Rows(0).Item(1)))
            Z_Price_3.z_Price = Val(RALVELIN_Public.Null_Load(DT.Rows(0).Item(2)))

            lbl_Date.Text = RALVELIN_Public.Null_Load(DT.Rows(0).Item(3))

            ' The number from dbo.A_Mojody for this item and MeDate is shown first, and the next
            ' line appends the unit name after a space.
            lbl_Mojodi.Text = Val(E_Data.Find_Data(Me, "Select dbo.A_Mojody(" & Val(Z_S_Kala.z_ID) & ",0," & 0 & ",'" & MeDate & "') as mojody"))
            lbl_Mojodi.Text &= E_Data.Find_Data(Me, "Select ' ' + Name_VH From A_T_Kala K INNER JOIN  dbo.A_Vahed VV ON K.Code_VH = VV.Code_VH Where Code_K = " & Val(Z_S_Kala.z_ID))


            ' Only a new row takes the looked-up prices as its starting values; an edited row
            ' keeps the prices loaded by L_Data.
            If TableCode = 0 Then
                txt_Price_1.z_Price = Z_Price_1.z_Price
                txt_Price_2.z_Price = Z_Price_2.z_Price
                txt_Price_3.z_Price = Z_Price_3.z_Price
            End If
        End If
    End Sub
End Class
