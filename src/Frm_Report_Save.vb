''' <summary>
''' Saves a report as the user built it (its create and drop scripts and its parameters) into
''' User_Save_Report, from where the main form makes a button of it; with an ID_SR it edits the
''' saved report's name, description and sharing instead. Returns DialogResult OK once saved.
''' </summary>
Public Class Frm_Report_Save
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' These three values come only from the constructor and are written only by the INSERT. The
    ''' UPDATE branch leaves the stored scripts and parameters as they were.
    ''' </summary>
    Private xParametr As String, xSQL_Create As String, xSQL_Del As String
    Private xNoe_Report As Integer
    ''' <summary>
    ''' Zero means a new row. Any other value is the row that Frm_Load reads and CmdSave_Click
    ''' updates.
    ''' </summary>
    Private xID_SR As Long

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub New(ByVal Name_SR As String, ByVal Parametr As String, ByVal SQL_Create As String, ByVal SQL_Del As String, ByVal Noe_Report As Integer, ByVal ID_SR As Long)
        InitializeComponent()
        txtName.Text = Name_SR
        xParametr = Parametr
        xSQL_Create = SQL_Create
        xSQL_Del = SQL_Del
        xNoe_Report = Noe_Report
        xID_SR = ID_SR
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' For a new report nothing is read, so txtName keeps the name passed to the constructor
        ' and the other fields keep their designer state.
        If xID_SR = 0 Then Exit Sub
        Dim DS As New DataSet
        If E_Data.Open_Data(Me, DS, "Select ID_SR,Name_SR,Description_SR,IS_Public,IS_Main From User_Save_Report", Nothing, "DB") = False Then Exit Sub
        ' The whole table is read and filtered in memory by ID_SR. If no row matches, the form
        ' keeps its constructor values.
        Dim R() As DataRow = DS.Tables("DB").Select("ID_SR = " & xID_SR)
        If R.Length = 0 Then Exit Sub
        txtName.Text = R(0)("Name_SR").ToString
        txtDescription.Text = R(0)("Description_SR").ToString
        CHB_Public.Checked = CBool(R(0)("IS_Public"))
        CHB_Main.Checked = CBool(R(0)("IS_Main"))
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Trim = Nothing is True for an empty or whitespace-only name, because VB compares Nothing
        ' as an empty string.
        If txtName.Text.Trim = Nothing Then
            E_Error.EmptyError(txtName, Label1.Text, "")
            Exit Sub
        End If
        Dim SQL As String
        If xID_SR = 0 Then
            ' A new row gets SQL_Create2 empty and BGN = 1. With IS_Main also ticked, it passes
            ' the filter of Load_Report_Short and gets a panel button.
            SQL = "INSERT INTO User_Save_Report (Name_SR,Description_SR,Code_User,IS_Public,IS_Main,Noe_Report,SQL_Del,SQL_Create,SQL_Create2,Parametr,BGN) " &
                  "VALUES (@Name_SR,@Description_SR,@Code_User,@IS_Public,@IS_Main,@Noe_Report,@SQL_Del,@SQL_Create,'',@Parametr,1)"
        Else
            SQL = "Update User_Save_Report Set Name_SR=@Name_SR,Description_SR=@Description_SR,IS_Public=@IS_Public,IS_Main=@IS_Main Where ID_SR=@ID_SR"
        End If
        ' The same collection serves both statements. Each one picks out only the names it
        ' contains.
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        P.Add("@ID_SR", SqlDbType.Int, xID_SR)
        P.Add("@Name_SR", SqlDbType.VarChar, txtName.Text.Trim)
        P.Add("@Description_SR", SqlDbType.VarChar, txtDescription.Text.Trim)
        P.Add("@Code_User", SqlDbType.Int, ESH_User.z_User.Code_User)
        P.Add("@IS_Public", SqlDbType.Bit, CHB_Public.Checked)
        P.Add("@IS_Main", SqlDbType.Bit, CHB_Main.Checked)
        P.Add("@Noe_Report", SqlDbType.TinyInt, xNoe_Report)
        ' Appending "" turns a Nothing field into an empty string before it is bound as NVarChar.
        P.Add("@SQL_Del", SqlDbType.NVarChar, xSQL_Del & "")
        P.Add("@SQL_Create", SqlDbType.NVarChar, xSQL_Create & "")
        P.Add("@Parametr", SqlDbType.NVarChar, xParametr & "")
        If E_Data.ExecuteNonquery(Me, SQL, CommandType.Text, P.Params) = False Then Exit Sub
        ' OK is set only after the statement succeeds. On failure the form stays open with its
        ' input.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
