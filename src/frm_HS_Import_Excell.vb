Imports Microsoft.VisualBasic.FileIO
Imports Sarresid.Mdls_Sanad

''' <summary>
''' Imports vouchers from a sheet saved by Excel as CSV, one line per row: voucher number, date,
''' voucher description, account code, detail-account code, line description, debit, credit.
''' Rows with the same number form one voucher, saved temporary (BGM 2) under the next free number;
''' a voucher that does not balance or names a missing account is refused.
''' </summary>
Public Class frm_HS_Import_Excell
    ''' <summary>
    ''' Loads a delimited text sheet into a string-column table, shows it in the grid, and on saving
    ''' turns each group of rows sharing a voucher number into one header row in HS_Sanad plus one
    ''' HS_SSanad line per row. Read_Sheet fills DT when a file is chosen, and CmdSave reads the
    ''' same DT, checks it through Not_Balanced, the account list and Mdl_Sanad_Date, then writes
    ''' one transaction per voucher. Nothing is written unless every voucher passes.
    ''' </summary>
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Nothing until a file is loaded, which is why CmdSave returns early on Nothing or no rows.
    ''' </summary>
    Private DT As DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Shared Function Read_Sheet(ByVal File_Name As String) As DataTable
        Dim T As New DataTable
        For Each C As String In New String() {"Sanad", "Date_S", "Sharh_S", "Code_H", "Code_SF", "Sharh", "Bed", "Bes"}
            T.Columns.Add(C)
        Next
        Using P As New TextFieldParser(File_Name, System.Text.Encoding.UTF8)
            P.SetDelimiters(",", vbTab, ";")
            ' Lines with fewer than eight fields or whose first field gives Val 0, such as a
            ' header or blank line, are skipped. Val("12a") gives 12, so such a row is kept.
            While Not P.EndOfData
                Dim F As String() = P.ReadFields()
                If F.Length < 8 OrElse Val(F(0)) = 0 Then Continue While
                T.Rows.Add(F(0).Trim, F(1).Trim, F(2).Trim, F(3).Trim, F(4).Trim, F(5).Trim, Val(F(6)), Val(F(7)))
            End While
        End Using
        Return T
    End Function

    ''' <summary>The voucher numbers whose debits and credits differ, or that have no amount.</summary>
    Public Shared Function Not_Balanced(ByVal T As DataTable) As List(Of String)
        Not_Balanced = New List(Of String)
        ' Groups by the number's text, so "7" and "07" make two vouchers; a voucher whose debits
        ' and credits are both 0 is also listed.
        For Each G In T.Rows.Cast(Of DataRow).GroupBy(Function(R) R("Sanad").ToString)
            Dim Bed As Double = G.Sum(Function(R) Val(R("Bed")))
            Dim Bes As Double = G.Sum(Function(R) Val(R("Bes")))
            If Bed <> Bes Or Bed = 0 Then Not_Balanced.Add(G.Key)
        Next
    End Function

    Private Sub CmdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFile.Click
        Using D As New OpenFileDialog
            D.Filter = "CSV (*.csv;*.txt)|*.csv;*.txt"
            If D.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            DT = Read_Sheet(D.FileName)
        End Using
        DGW.DataSource = DT
    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        Dim Bad As List(Of String) = Not_Balanced(DT)
        Dim Codes As New HashSet(Of String)
        Dim HT As New DataTable
        If Not E_Data.Open_Data(Me, HT, "Select Code_H From H_Hesab") Then Exit Sub
        For Each R As DataRow In HT.Rows
            Codes.Add(R(0).ToString.Trim)
        Next
        For Each R As DataRow In DT.Rows
            ' The detail-account code is not checked here; the Distinct below keeps a voucher with
            ' several bad rows from being named twice.
            If Not Codes.Contains(R("Code_H")) Or Not Mdl_Sanad_Date(R("Date_S")) Then Bad.Add(R("Sanad"))
        Next
        If Bad.Count > 0 Then
            E_Error.MDL_MsgBox("اسناد زير تراز نيستند يا حساب يا تاريخ نامعتبر دارند: " & Join(Bad.Distinct.ToArray, ","))
            Exit Sub
        End If
        Dim N As Integer = 0
        ' Each group is numbered from Max_Data, read again after the previous voucher is
        ' committed; the sheet's own number only groups rows.
        For Each G In DT.Rows.Cast(Of DataRow).GroupBy(Function(R) R("Sanad").ToString)
            Dim Code_S As Long = Val(E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1))
            Dim F As DataRow = G.First
            Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
            KP.Add("@Code_S", SqlDbType.Int, Code_S)
            KP.Add("@Date_S", SqlDbType.VarChar, F("Date_S"))
            KP.Add("@Sharh_S", SqlDbType.VarChar, F("Sharh_S"))
            KP.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
            KP.Add("@BGM", SqlDbType.Int, Zen_Noe_Sanad_BGN.zn_Hs_Movaghat)
            KP.Add("@Source", SqlDbType.Int, Zen_Noe_Sanad.zMaly)
            KP.Add("@Level_U", SqlDbType.Int, ESH_User.z_User.Level_User)
            KP.Add("@ID_Sys", SqlDbType.Int, ID_SYS)
            Dim SQL As String = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys) VALUES(@Code_S,@Date_S,@Sharh_S,@Code_User,1,@BGM,@Source,@Level_U,@ID_Sys)"
            Dim i As Integer = 0
            For Each R As DataRow In G
                ' The suffix i gives each line its own parameter names, e.g. @H0, @H1, while
                ' @Code_S and @Source are shared with the header insert.
                SQL &= ";" & vbCrLf & "INSERT INTO HS_SSanad (Code_S,Code_H,Code_SF,Sharh,Bed,Bes,Source,BGN) VALUES(@Code_S,@H" & i & ",@SF" & i & ",@Sh" & i & ",@Bed" & i & ",@Bes" & i & ",@Source,1)"
                KP.Add("@H" & i, SqlDbType.VarChar, R("Code_H"))
                KP.Add("@SF" & i, SqlDbType.Int, Val(R("Code_SF")), True)
                KP.Add("@Sh" & i, SqlDbType.VarChar, Strings.Left(R("Sharh") & "", 200))
                KP.Add("@Bed" & i, SqlDbType.BigInt, Val(R("Bed")))
                KP.Add("@Bes" & i, SqlDbType.BigInt, Val(R("Bes")))
                i += 1
            Next
            If Not E_Data.Begin_Transaction("HSI" & ID_SYS_TMP) Then Exit Sub
            If Not E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, KP.Params) Then
                E_Data.RollBack_Transaction(Me, "HSI" & ID_SYS_TMP)
                ' Stops at the first failing voucher; vouchers already committed stay saved, and N
                ' reports only those.
                Exit For
            End If
            E_Data.Commit_Transaction("HSI" & ID_SYS_TMP)
            ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.LU_Sanad, Code_S, Me.Text)
            N += 1
        Next
        E_Error.MDL_MsgBox("تعداد " & N & " سند وارد شد")
    End Sub
End Class
