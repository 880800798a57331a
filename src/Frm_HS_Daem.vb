Imports Sarresid.Mdls_Sanad

''' <summary>
''' One job over a range of voucher numbers: Daem makes the final vouchers (BGM 10) permanent
''' (BGM 20), refused while the range holds a voucher not yet final; Print prints the vouchers;
''' Level sets their access level, on the vouchers the user's own level may change.
''' </summary>
Public Class Frm_HS_Daem
    ''' <summary>
    ''' The value given to New sets the caption, whether CMB_Level shows, and which path
    ''' CmdSave_Click takes; Print returns before Job_SQL is ever built.
    ''' </summary>
    Public Enum Noe_PDS
        Daem = 0
        Print = 1
        Level = 2
    End Enum
    Public TableCode As Long
    Public TableName As String
    Private Noe As Noe_PDS

    Public Sub New(ByVal Noe As Noe_PDS)
        InitializeComponent()
        Me.Noe = Noe
        Select Case Noe
            Case Noe_PDS.Daem : Me.Text = "دائمي كردن اسناد"
            Case Noe_PDS.Print : Me.Text = "چاپ اسناد حسابداري"
            Case Noe_PDS.Level : Me.Text = "تغيير سطح دسترسي"
        End Select
        CMB_Level.Visible = Noe = Noe_PDS.Level
        ' The range defaults to the lowest and highest voucher numbers in HS_Sanad, so by default
        ' the job covers every voucher.
        txtSanad1.Text = Val(E_Data.Find_Data(Me, "Select Min(Code_S) From HS_Sanad"))
        txtSanad2.Text = Val(E_Data.Find_Data(Me, "Select Max(Code_S) From HS_Sanad"))
    End Sub

    Private Sub FrmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Noe = Noe_PDS.Level Then
            ' Selecting index 0 makes the default new level the user's own level (see the
            ' parameter built below).
            ESH_User.Mdl_Lelvel_Local(CMB_Level)
            If CMB_Level.Items.Count > 0 Then CMB_Level.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>The statement for Daem or Level over vouchers @S1 to @S2.</summary>
    Public Shared Function Job_SQL(ByVal Noe As Noe_PDS) As String
        ' Only vouchers whose BGM equals @Ghatie move to @Daem. CmdSave_Click has already refused
        ' any range holding a voucher below final.
        If Noe = Noe_PDS.Daem Then Return "Update HS_Sanad Set BGM = @Daem Where BGM = @Ghatie AND Code_S Between @S1 AND @S2"
        ' Only vouchers at or above the user's own level change. For example, with user level 2
        ' and list index 1, vouchers at level 2 or more get Level_U 3.
        Return "Update HS_Sanad Set Level_U = @Level Where Level_U >= @User_Level AND Code_S Between @S1 AND @S2"
    End Function

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim S1 As Long = Val(txtSanad1.Text), S2 As Long = Val(txtSanad2.Text)
        ' This refuses a reversed range, such as 50 to 20, and an upper bound that is empty or not
        ' a number, since Val gives 0.
        If S2 < S1 Or S2 = 0 Then
            E_Error.EmptyError(txtSanad2, "تا سند", "")
            Exit Sub
        End If
        Select Case Noe
            Case Noe_PDS.Print
                MDL_HS_Print_Sanad(Me, " AND S.Code_S Between " & S1 & " AND " & S2)
                Exit Sub
            Case Noe_PDS.Daem
                ' A single voucher below final anywhere in the range stops the whole job, so the
                ' range is never made permanent in part.
                If Val(E_Data.Find_Data(Me, "Select Count(*) From HS_Sanad Where BGM < " & Zen_Noe_Sanad_BGN.zn_Hs_Ghatie & " AND Code_S Between " & S1 & " AND " & S2)) > 0 Then
                    E_Error.MDL_MsgBox("در اين محدوده سند قطعي نشده وجود دارد", ESH.Error.ESH_Error.Noe_Msgbox.information_, "", ESH.Error.ESH_Error.Noe_Button.OK_)
                    Exit Sub
                End If
                If E_Error.MDL_MsgBox("اسناد دائمي شده قابل تغيير نمي باشند، آيا مايل به ادامه هستيد؟", ESH.Error.ESH_Error.Noe_Msgbox.MsgBox_QDanger, Me.Text) <> MsgBoxResult.Yes Then Exit Sub
        End Select
        Dim KP As New ESH.Data.Databank.ESH_ParametrCollection
        KP.Add("@S1", SqlDbType.Int, S1)
        KP.Add("@S2", SqlDbType.Int, S2)
        If Noe = Noe_PDS.Daem Then
            KP.Add("@Daem", SqlDbType.Int, Zen_Noe_Sanad_BGN.zn_Hs_Daem)
            KP.Add("@Ghatie", SqlDbType.Int, Zen_Noe_Sanad_BGN.zn_Hs_Ghatie)
        Else
            ' The new level is the user's level plus the list index, the same offset the trial
            ' balance uses for its level filter.
            KP.Add("@Level", SqlDbType.Int, ESH_User.z_User.Level_User + CMB_Level.SelectedIndex)
            KP.Add("@User_Level", SqlDbType.Int, ESH_User.z_User.Level_User)
        End If
        ' When the update fails, nothing is logged and no success message is shown.
        If Not E_Data.ExecuteNonquery(Me, Job_SQL(Noe), CommandType.Text, KP.Params) Then Exit Sub
        ' No voucher code is passed here, so the logged text alone records the range.
        ESH_Public.User_Log(ESH.Public.User.ZS_User_Log.LU_Sanad, , Me.Text & " " & S1 & " - " & S2)
        E_Error.MDL_MsgBox("عمليات با موفقيت انجام شد")
    End Sub
End Class
