Imports Microsoft.VisualBasic.FileIO
Imports ESH.Error

''' <summary>
''' Runs the imports defined in S_Import_Excell (Mdls_Update.Dore_98.vb) on a sheet saved by Excel as CSV:
''' the sheet, its first line naming the columns, is loaded into the table #Import_Excell; the
''' import's Matn_Check lists the rows it refuses (none, or the import stops); Matn_Q is asked;
''' Matn_Import then reads #Import_Excell, with the user and date given as @Code_User and @Date_F.
''' </summary>
Public Class frm_Import_Excell
    Public TableCode As Long
    Public TableName As String
    Private Code_User As Long
    Private Date_Import As String
    ''' <summary>
    ''' Nothing until a file is chosen; CmdSave_Click then does nothing.
    ''' </summary>
    Private DT As DataTable
    ''' <summary>
    ''' Rows of the active imports (BGN = 1), each carrying the SQL texts that CmdSave_Click runs.
    ''' </summary>
    Private DT_Import As New DataTable

    Public Sub New(ByVal Code_User As Long, ByVal Date_Import As String)
        InitializeComponent()
        Me.Code_User = Code_User
        Me.Date_Import = Date_Import
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Me, DS, "Select Code_Import,Name_Import,Matn_Import,Matn_Check,Matn_Q From S_Import_Excell Where BGN = 1 Order By Code_Import") Then Exit Sub
        DT_Import = DS.Tables("DB")
        CMB_Import.DataSource = DT_Import
        CMB_Import.DisplayMember = "Name_Import"
    End Sub

    ''' <summary>
    ''' The sheet: the first line names the columns, each later line is a row.
    ''' </summary>
    Public Shared Function Read_Sheet(ByVal File_Name As String) As DataTable
        Dim T As New DataTable
        Using P As New TextFieldParser(File_Name, System.Text.Encoding.UTF8)
            ' Comma, tab or semicolon each end a field, so an unquoted value containing one of
            ' them is split across columns.
            P.SetDelimiters(",", vbTab, ";")
            If P.EndOfData Then Return T
            For Each C As String In P.ReadFields()
                ' A repeated header makes Columns.Add throw, and an empty one gets a default name
                ' such as Column1.
                T.Columns.Add(C.Trim)
            Next
            While Not P.EndOfData
                Dim F As String() = P.ReadFields()
                ' Lines holding only delimiters or spaces are skipped rather than stored as empty
                ' rows.
                If F.Length = 0 OrElse Join(F, "").Trim = "" Then Continue While
                ' Fits each row to the header width: with three columns, a,b gets an empty third
                ' cell and a,b,c,d loses d.
                ReDim Preserve F(T.Columns.Count - 1)
                T.Rows.Add(F)
            End While
        End Using
        Return T
    End Function

    Private Sub CmdFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFile.Click
        Using D As New OpenFileDialog
            D.Filter = "CSV (*.csv;*.txt)|*.csv;*.txt"
            If D.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            DT = Read_Sheet(D.FileName)
        End Using
        DGW.DataSource = DT
    End Sub

    ''' <summary>
    ''' Loads the sheet into #Import_Excell, one text column per sheet column.
    ''' </summary>
    Public Shared Function Load_Sheet(ByVal Meform As Form, ByVal T As DataTable) As Boolean
        ' A temporary table lives on its connection, so Matn_Check and Matn_Import see it only
        ' while E_Data keeps the same connection; the drop clears what an earlier Save loaded.
        E_Data.Sql_Command(Meform, "IF OBJECT_ID('tempdb..#Import_Excell') IS NOT NULL DROP TABLE #Import_Excell", False)
        ' Brackets each header after removing any ]: Code and Na]me give [Code],[Name].
        Dim Cols As String = Join(T.Columns.Cast(Of DataColumn).Select(Function(C) "[" & C.ColumnName.Replace("]", "") & "]").ToArray, ",")
        ' [Code],[Name] becomes [Code] varchar(500),[Name] varchar(500); the last column gets its
        ' type from the appended text.
        If Not E_Data.Sql_Command(Meform, "Create Table #Import_Excell (" & Cols.Replace("],", "] varchar(500),") & " varchar(500))") Then Return False
        ' @P0,@P1 and so on in column order, matched to Cols by position.
        Dim Pars As String = Join(Enumerable.Range(0, T.Columns.Count).Select(Function(i) "@P" & i).ToArray, ",")
        For Each R As DataRow In T.Rows
            Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
            For i As Integer = 0 To T.Columns.Count - 1
                ' The last argument flags a missing or empty cell; OrElse skips the text compare
                ' when the cell is DBNull.
                KP.Add("@P" & i, SqlDbType.VarChar, R(i), IsDBNull(R(i)) OrElse R(i) = "")
            Next
            ' One INSERT per row outside any transaction: a failure leaves the earlier rows in the
            ' table until the next Save drops it.
            If Not E_Data.ExecuteNonquery(Meform, "Insert Into #Import_Excell (" & Cols & ") Values (" & Pars & ")", CommandType.Text, KP.Params) Then Return False
        Next
        Return True
    End Function

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If DT Is Nothing OrElse DT.Rows.Count = 0 Then Exit Sub
        If CMB_Import.SelectedIndex = -1 Then
            E_Error.EmptyError(CMB_Import, Label1.Text)
            Exit Sub
        End If
        Dim Row As DataRowView = CMB_Import.SelectedItem
        ' Reloaded on every Save, so the check and the import read the rows now in DT.
        If Not Load_Sheet(Me, DT) Then Exit Sub
        If Row("Matn_Check").ToString.Trim <> "" Then
            Dim DS As New DataSet
            If Not E_Data.Open_Data(Me, DS, Row("Matn_Check").ToString) Then Exit Sub
            ' Any returned row blocks the import; the grid then shows those rows, while DT keeps
            ' the sheet for another try.
            If DS.Tables("DB").Rows.Count > 0 Then
                DGW.DataSource = DS.Tables("DB")
                E_Error.MDL_MsgBox("رديفهاي نمايش داده شده قابل ورود نيستند", ESH_Error.Noe_Msgbox.MsgBox_Info, Me.Text)
                Exit Sub
            End If
        End If
        ' An empty Matn_Q asks nothing; otherwise any answer but Yes stops before the import.
        If Row("Matn_Q").ToString.Trim <> "" AndAlso E_Error.MDL_MsgBox(Row("Matn_Q").ToString, ESH_Error.Noe_Msgbox.vbQuestion_YesNo, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
        Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
        KP.Add("@Code_User", SqlDbType.Int, Code_User)
        KP.Add("@Date_F", SqlDbType.VarChar, Date_Import)
        ' Only Matn_Import runs inside the IMX transaction; the temporary table was filled outside
        ' it.
        E_Data.Begin_Transaction("IMX")
        If Not E_Data.ExecuteNonquery(Me, Row("Matn_Import").ToString, CommandType.Text, KP.Params) Then
            E_Data.RollBack_Transaction(Me, "IMX")
            Exit Sub
        End If
        E_Data.Commit_Transaction("IMX")
        ' Counts the sheet's rows, not the rows Matn_Import wrote.
        E_Error.MDL_MsgBox("تعداد " & DT.Rows.Count & " رديف وارد شد")
    End Sub
End Class
