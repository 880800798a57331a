' Lets the user define a new financial period for a company, or edit an existing one, and saves it
' to the E_Dore table. A positive TableCode set before the form loads puts it in edit mode through
' L_data; otherwise the form proposes the next code and stays in insert mode. CmdSave_Click
' validates the input and then calls S_Data. S_Data either updates the row or creates the period
' folder and runs dbo.New_Doreh. EditMode, which L_data sets and Empty clears, decides which path
' runs and whether the overlap check runs.
Imports ESH.Tools
Public Class Frm_ST_Dore
    Public TableCode As Long
    Public TableName As String
    Dim EditMode As Boolean = False

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me)
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Sets z_Filde_Name to database.dbo.E_Company, built from db_Name, before the form loads.
        Z_SH_Company.z_Filde_Name = ESH_SData.db_Name & ".dbo.E_Company"
    End Sub
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When a record is loaded, Max_Data is skipped. If no row is found, the form stays in
        ' insert mode with a blank code.
        If TableCode > 0 Then L_data() : Exit Sub
        TextBox1.Text = ESH_SData.Max_Data(Me, "E_Dore", "Code_Dore")
        TextBox1.Enabled = True
    End Sub
    ''' <summary>
    ''' Returns the form to insert mode, so the next save takes the insert path and runs the overlap
    ''' check again.
    ''' </summary>
    Sub Empty()
        TextBox1.Enabled = True
        Z_Date1.Enabled = True
        Z_Date2.Enabled = True
        TextBox1.Text = ""
        TextBox2.Text = ""
        Z_SH_Company.Clear()
        EditMode = False
        TableCode = 0
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The handler also runs when it is called directly, so this stops a save while the button
        ' is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        ' Val turns an empty or non-numeric code into 0, which fails this check.
        If Val(TextBox1.Text) < 1 Then
            E_Error.EmptyError(TextBox1, Label1.Text)
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            E_Error.EmptyError(TextBox2, Label2.Text)
            Exit Sub
        End If
        ' In VB, comparing a String to Nothing is also true for an empty string.
        If Z_SH_Company.Text = Nothing Then
            E_Error.EmptyError(Z_SH_Company, Z_SH_Company.z_Caption)
            Exit Sub
        End If
        ' The dates are compared as text. For fixed-width yyyy/mm/dd values this matches date
        ' order: "1397/01/01" is less than "1397/12/29".
        If Z_Date1.Text >= Z_Date2.Text Then
            E_Error.MDL_MsgBox("تاريخ دوره انتخابي شما صحيح نمي باشد")
            Exit Sub
        End If
        ' Runs only for new periods. It counts as a clash any period of the same company whose
        ' Date_S falls within the new range.
        If EditMode = False AndAlso ESH_SData.Find_Data(Me, "Select Code_Dore From E_Dore Where Code_Comp = " & Val(Z_SH_Company.z_ID) & " And Date_S Between '" & Z_Date1.Text.Replace("'", "''") & "' And '" & Z_Date2.Text.Replace("'", "''") & "'") Then
            E_Error.MDL_MsgBox("تاريخ دوره انتخابي شما با دوره هاي ديگر تداخل دارد")
            Exit Sub
        End If

        If S_Data() = True Then
            MdiMainForm.Mdi_Dore()
            ' Setting DialogResult closes the form when it was shown modally.
            Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim Rs As New DataSet
        ' The columns are read by position: code, name, company, start and end, in the order
        ' S_Data writes them.
        If ESH_SData.Open_Data(Me, Rs, "Select * from E_Dore Where Code_Dore = " & TableCode, , "DB") = False Then Exit Sub
        With Rs.Tables("DB")
            If .Rows.Count = 0 Then Exit Sub
            EditMode = True 'حالت ويرايش 
            TextBox1.Text = .Rows(0).Item(0).ToString
            TextBox2.Text = .Rows(0).Item(1).ToString
            Z_SH_Company.z_ID = .Rows(0).Item(2)
            Z_Date1.Text = .Rows(0).Item(3).ToString
            Z_Date2.Text = .Rows(0).Item(4).ToString

            ' The key fields are locked in edit mode, so the update's Where on TableCode still
            ' matches the row's Code_Dore.
            TextBox1.Enabled = False
            Z_Date1.Enabled = False
            Z_Date2.Enabled = False
            Z_SH_Company.Enabled = False
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
        Exit Sub
    End Sub

    Private Function S_Data() As Boolean
        ' An error, such as a cancelled or failed file delete below, returns False.
        On Error GoTo L0
        Dim Sql As String = ""
        Me.Cursor = Cursors.WaitCursor

        If EditMode = True Then  'دستور آپديت
            Sql = "Update E_Dore Set " & _
                                                "Code_Dore = " & Val(TextBox1.Text) & "," & _
                                                "Name_Dore ='" & TextBox2.Text.Trim.Replace("'", "''") & "'," & _
                                                "Code_Comp =" & Val(Z_SH_Company.z_ID) & "," & _
                                                "Date_S ='" & Z_Date1.Text.Replace("'", "''") & "'," & _
                                                "Date_E ='" & Z_Date2.Text.Replace("'", "''") & "'" & _
                                              " Where Code_Dore =" & TableCode

            ' A failed command jumps to L0, skips logging and the reset, and returns False.
            If ESH_SData.Sql_Command(Me, Sql) = False Then GoTo L0
        Else
            Dim _Patch As String
            If My.Computer.FileSystem.DirectoryExists("C:\Sytetia\ESBack\") = False Then My.Computer.FileSystem.CreateDirectory("C:\Sytetia\ESBack\")
            ' Example: company 3 with code 1402 gives db_Patch\Maly\3\1402.
            _Patch = ESH_SData.db_Patch & "\Maly\" & Z_SH_Company.z_ID & "\" & Val(TextBox1.Text)
            If My.Computer.FileSystem.DirectoryExists(_Patch) = False Then My.Computer.FileSystem.CreateDirectory(_Patch)

            ' Leftover data files at this path are deleted only after the user agrees; declining
            ' returns False with nothing created. Both go to the Recycle Bin; cancelling the dialog,
            ' or a missing log file, throws and returns False.
            If My.Computer.FileSystem.FileExists(_Patch & "\RENBEBEX_Maly_Data.MDF") = True Then
                If E_Error.MDL_MsgBox("در مسير ايجاد دوره انتخابي فايلهاي بانك اطلاعاتي وجود دارند، آيا آنها حذف شوند؟", ESH.Error.ESH_Error.Noe_Msgbox.YesNo, Me.Text) <> MsgBoxResult.Yes Then Exit Function
                My.Computer.FileSystem.DeleteFile(_Patch & "\RENBEBEX_Maly_Data.MDF", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                My.Computer.FileSystem.DeleteFile(_Patch & "\RENBEBEX_Maly_Log.LDF", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            Sql = " dbo." & "New_Doreh " & Val(Z_SH_Company.z_ID) & " , " & "'" & Dore_DbName.Replace("'", "''") & "'" & " ," & Val(TextBox1.Text) & ", " & "'" & _Patch.Replace("'", "''") & "','" & TextBox2.Text.Trim.Replace("'", "''") & "','" & Z_Date1.Text.Replace("'", "''") & "','" & Z_Date2.Text.Replace("'", "''") & "'"
            If ESH_SData.Sql_Command(Me, Sql) = False Then GoTo L0
            E_Error.MDL_MsgBox("تعريف دوره جديد با موفقيت انجام شد")
        End If

        ESH_Public.User_Log(4, Me.TextBox1.Text, Me.Text & " " & Me.TextBox2.Text)
        ' Reset after logging, because Empty clears TextBox1 and TextBox2, which the log reads.
        Me.Empty()
        MdiMainForm.Mdi_Dore()
        Return True
' Both failure paths land here, and the function ends without a Return, so it yields the Boolean
' default, False.
L0:
        Me.Cursor = Cursors.Default
L1:
    End Function

    ''' <summary>
    ''' Also handles the lookup and date controls' Z_KeyLost events. Enter moves focus from code to
    ''' name to company to start date to end date to Save.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress, Z_Date1.Z_KeyLost, Z_Date2.Z_KeyLost, Z_SH_Company.Z_KeyLost
        Select Case sender.Name
            Case TextBox1.Name
                MDL_Num_Adad(e)
        End Select
        If e.KeyChar <> ChrW(13) Then Exit Sub
        Select Case sender.Name
            Case TextBox1.Name
                TextBox2.Focus()
                ' Fills a default name from a fixed prefix followed by the code.
                TextBox2.Text = "سال مالي " & TextBox1.Text
                ' Maps the period code to the year of the default dates: 7 gives 1397, 90 gives 1390,
                ' 390 gives 1390, 401 gives 1401 and 1405 stays 1405, from 01/01 to 12/29.
                Dim Tmp As Long = Val(TextBox1.Text)
                ' This has to run before the two-digit check. An empty code gives Val 0, then
                ' "90", then 1390.
                If Tmp.ToString.Length = 1 Then Tmp = CLng("9" & Tmp.ToString)
                If Tmp.ToString.Length = 3 Then Tmp += 1000
                If Tmp.ToString.Length = 2 Then Tmp += 1300
                Z_Date1.Text = Tmp & "/01/01"
                Z_Date2.Text = Tmp & "/12/29"
            Case TextBox2.Name
                Z_SH_Company.Focus()
            Case Z_SH_Company.Name
                MouseKeybord.Focus_(Z_Date1)
            Case Z_Date1.Name
                MouseKeybord.Focus_(Z_Date2)
            Case Z_Date2.Name
                CmdSave.Focus()
        End Select
    End Sub
End Class
