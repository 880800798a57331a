' Copies an existing HS_Sanad record, chosen in Z_SH1, to a new code with a new date, description,
' BGM kind and level. Enter moves focus through the inputs in a fixed order toward CmdSave.
' CmdSave_Click validates each input and then calls S_Data. S_Data writes one new HS_Sanad header
' row and copies the source's HS_SSanad rows under the new code. On success, the action is logged
' and DialogResult is set to Yes.
Imports ESH



Public Class Frm_HS_Copy
    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    ''' <summary>
    ''' بستن فرم
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public TableCode As Long
    Public TableName As String
    Dim Code_Fild As String
    Dim Noe_form As Z_SH.Ze_Noe_Main


    Sub New()

        InitializeComponent()
        ' Z_SH_Shobe is loaded first. Z_SH1's lookup query is then taken from SMA_Shobe_Filter
        ' over HS_Sanad.
        Shobe_Load(Z_SH_Shobe)
        Z_SH1.Z_SQL = SMA_Shobe_Filter("HS_Sanad", False)
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ESH_User.Mdl_Lelvel_Local((ComboBox2), False)
        ' Index 2 maps to zn_Hs_Ghatie in S_Data. Index 0 of ComboBox2 adds nothing to Level_User.
        ComboBox1.SelectedIndex = 2
        ComboBox2.SelectedIndex = 0
        ' Proposes a code from Max_Data on Code_S. S_Data still rejects a code that already
        ' exists.
        txtCode.Text = E_Data.Max_Data(Me, "HS_Sanad", "Code_S", 1)
        Z_Date1.Text = MeDate
    End Sub
    Private Sub Z_SH1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
        Focus_(txtCode)
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, Z_Date1.Z_KeyLost, txtSharh.KeyPress, ComboBox1.KeyPress, ComboBox2.KeyPress
        ' A "+" typed into an empty description is swallowed and replaced by the last entry of
        ' HS_Sharh_Sanad, if that list has any entries.
        If sender Is txtSharh AndAlso txtSharh.Text = "" And e.KeyChar = "+" Then
            e.Handled = True
            If HS_Sharh_Sanad.Count > 0 Then
                txtSharh.Text = HS_Sharh_Sanad(HS_Sharh_Sanad.Count - 1)
            End If
        End If
        If e.KeyChar <> Chr(13) Then Exit Sub
        ' Enter chain: txtCode, Z_Date1, txtSharh, ComboBox1, ComboBox2, CmdSave. A code of zero
        ' or less, or an empty description, stops the chain.
        Select Case sender.Name

            Case txtCode.Name
                If Val(txtCode.Text) <= 0 Then Exit Sub
                Z_Date1.Focus()
            Case Z_Date1.Name
                txtSharh.Focus()
            Case txtSharh.Name
                If txtSharh.Text = Nothing Then Exit Sub
                ComboBox1.Focus()
            Case ComboBox1.Name
                ComboBox2.Focus()

            Case ComboBox2.Name
                CmdSave.Focus()

        End Select
    End Sub

    ''' <summary>
    ''' ذخیره اطلاعات
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Guards direct calls while the button is hidden or disabled.
        If CmdSave.Visible = False Or CmdSave.Enabled = False Then Exit Sub
        If Z_SH1.Text = Nothing Then
            E_Error.EmptyError(Z_SH1, Z_SH1.z_Caption, "")
            Exit Sub
        End If
        If txtCode.Check_Validate(Nothing) = False Then Exit Sub
        If txtSharh.Check_Validate(Nothing) = False Then Exit Sub

        ' Checks run in order, and the first failure exits before anything is written.
        If Mdl_Sanad_Date(Z_Date1.Text) = False Then Exit Sub
        If Z_SH_Shobe.Check_Validate = False Then Exit Sub
        If S_Data() = False Then Exit Sub
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.Hs_Sanad, txtCode.Text, Me.Text & " " & Z_SH1.z_ID)
        E_Error.MDL_MsgBox("كپي سند با موفقيت انجام شد")
        ' Tells a caller that the copy succeeded.
        Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Sub
    Public Function S_Data() As Boolean
        Dim sq As String = ""
        Dim sq1 As String = ""
        Dim sq_N As String = ""
        Dim BGNs_BGM As Zen_Noe_Sanad_BGN

        ' Any other index leaves BGNs_BGM at the enum's zero value.
        Select Case ComboBox1.SelectedIndex
            Case 0
                BGNs_BGM = Zen_Noe_Sanad_BGN.zn_Hs_Shakhsi
            Case 1
                BGNs_BGM = Zen_Noe_Sanad_BGN.zn_Hs_Movaghat
            Case 2
                BGNs_BGM = Zen_Noe_Sanad_BGN.zn_Hs_Ghatie
        End Select

        ' When the code already exists, nothing is inserted and S_Data returns False.
        If E_Data.Find_Data(Me, "Select Code_S From HS_Sanad Where Code_S =" & Val(txtCode.Text)) <> Nothing Then
            E_Error.MDL_MsgBox("اين شماره سند موجود مي باشد، لطفا شماره جديد وارد كنيد")
            Focus_(txtCode)
        Else

            sq = "INSERT INTO HS_Sanad (Code_S,Date_S,Sharh_S,Code_User,BGN,BGM,Source,Level_U,ID_Sys,Code_Shobe) "
            sq &= " VALUES( "
            sq &= "  " & Val(txtCode.Text) & " "
            sq &= ",'" & Replace(Z_Date1.Text, "'", "''") & "' "
            sq &= ",'" & Replace(txtSharh.Text, "'", "''") & "' "
            sq &= ", " & ESH_User.z_User.Code_User & " "
            sq &= ", " & 1 & " "
            sq &= ", " & BGNs_BGM & " "
            sq &= ", " & 90 & " "
            ' Level_U is the user's level plus the ComboBox2 index. For example, level 3 with
            ' index 1 stores 4.
            sq &= ", " & ESH_User.z_User.Level_User + ComboBox2.SelectedIndex & " "
            sq &= ", " & ID_SYS & " "
            sq &= "," & Z_SH_Shobe.Null_String

            sq &= ")"
            sq_N &= "INSERT INTO HS_SSanad (Code_S, Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz, BGN,Code_ZHS,Date_ZHS,SN_ZHS) "
            ' Copies every detail row whose Code_S equals Val(Z_SH1.z_ID), in ID_SS order, and
            ' writes the new code in place of the old one. Val turns "12abc" into 12.
            sq_N &= "Select " & Val(txtCode.Text) & ", Code_H, Code_SF, Sharh, Bed, Bes, Code_Pr, Code_Hz,BGN,Code_ZHS,Date_ZHS,SN_ZHS From HS_SSanad Where Code_S =  " & Val(Z_SH1.z_ID) & " Order By ID_SS"


            ' The header, the empty sq1 and the detail copy go out as one command. If it fails,
            ' S_Data returns False and nothing is logged.
            If E_Data.Sql_Command(Me, sq & vbCrLf & sq1 & vbCrLf & sq_N, True, "", Nothing) = False Then Exit Function
            S_Data = True

        End If
    End Function
End Class
