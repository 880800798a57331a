' Routes clicks from the main window's menus and from the Z_SMS1 and Z_Email1 components to forms
' and actions, and runs a sliding side panel of saved-report shortcuts. Most handlers serve
' several items at once and choose a branch by matching sender.name against each item's Name; the
' SMS and Email handlers also match fixed names such as "TS_Send" for items raised through the
' components' events. Show_Panel_Click and Timer1_Tick work as a pair: the click sets an arrow in
' Show_Panel.Text and starts the timer, and each tick reads that arrow to decide which way to move
' the panel. Load_Report_Short rebuilds the panel contents from the database, one button per saved
' report.
Imports ESH.Public
Imports ESH.Tools.E_Const
Imports ESH.Data
Imports ESH.Error
Imports ESH.SMS
Imports ESH.Email

Partial Public Class MdiMainForm
    Inherits ESH.Tools.Form

#Region " Tab Sanad "

    ''' <summary>
    ''' The plain purchase and sale items open through MDL_A_Edit_Faktor with zero codes and True,
    ''' while their _Edit counterparts and the other invoice kinds open through MDL_A_Faktor with
    ''' False.
    ''' </summary>
    Private Sub Mt_A_F_Anbar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_A_F_Anbar.Click, Mt_A_F_Forosh.Click, Mt_A_F_Forosh_Edit.Click, Mt_A_F_Kharid.Click, Mt_A_F_Kharid_Edit.Click, Mt_A_F_Pish.Click, Mt_A_F_Tolid.Click, Mt_A_F_Tolid_Riz.Click
        ' sender is typed Object, so .name is resolved late at run time; a sender without a name
        ' property would raise an error here.
        Select Case sender.name
            Case Mt_A_F_Anbar.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_T_Tabdil, False)
            Case Mt_A_F_Tolid.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_T_Tolid, False)
            Case Mt_A_F_Tolid_Riz.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_T_Tolid_Riz, False)
            Case Mt_A_F_Kharid.Name
                MDL_A_Edit_Faktor(Me, 0, Zen_Noe_Faktor.F_Kharid, True, 0, 0)
            Case Mt_A_F_Forosh.Name
                MDL_A_Edit_Faktor(Me, 0, Zen_Noe_Faktor.F_Forosh, True, 0, 0)
            Case Mt_A_F_Kharid_Edit.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_Kharid, False)
            Case Mt_A_F_Forosh_Edit.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_Forosh, False)
            Case Mt_A_F_Pish.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_F_PishFaktor, False)
        End Select
    End Sub

    Private Sub Mt_A_B_Kharid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_A_B_Kharid.Click, Mt_A_B_Forosh.Click
        Select Case sender.name
            Case Mt_A_B_Kharid.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_K_Barghasht, False)
            Case Mt_A_B_Forosh.Name
                MDL_A_Faktor(Me, Zen_Noe_Faktor.F_F_Barghasht, False)
        End Select
    End Sub

    Private Sub Mt_A_S_Ghati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_A_S_Ghati.Click, Mt_A_S_Dore.Click, Mt_A_S_Rialy.Click
        Select Case sender.name
            Case Mt_A_S_Ghati.Name
                Return
            Case Mt_A_S_Rialy.Name
                MDL_Form_Load(Me, New Frm_A_Rialy(), Nothing, Nothing, True, True)
            Case Mt_A_S_Dore.Name
                MDL_Form_Load(Me, New Frm_A_Dore(), Nothing, Nothing, True, True)
        End Select
    End Sub

    Private Sub Mt_A_G_Report_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_A_G_Report.Click, Mt_A_G_Kardex.Click
        Select Case sender.name
            Case Mt_A_G_Report.Name
                MDL_Form_Load(Me, New Frm_A_G_Report(), Nothing, Nothing, True, True)
            Case Mt_A_G_Kardex.Name
                MDL_Form_Load(Me, New Frm_A_G_Kardex(), Nothing, Nothing, True, True)
        End Select
    End Sub
#End Region

#Region "Khadamat"
    Private Sub Mt_KH_Khadamat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_KH_Khadamat.Click
        MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_KH_Khadamat, False, False, Nothing, Nothing)
    End Sub
#End Region


#Region "Setting User"

    Private Sub Mt_ST_U_Tarif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_ST_U_Tarif.Click, Mt_ST_U_Report.Click, Mt_ST_U_Change.Click
        Select Case sender.name
            Case Mt_ST_U_Change.Name
                ' Frm_ST_Pass and Frm_ST_G_User are passed without New, unlike most other
                ' branches, so each click hands over the same object rather than a fresh form.
                MDL_Form_Load(Me, Frm_ST_Pass, Nothing, Nothing, False, True)
            Case Mt_ST_U_Tarif.Name
                MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_ST_User, False, False, Nothing, Nothing)
            Case Mt_ST_U_Report.Name
                MDL_Form_Load(Me, Frm_ST_G_User, Nothing, Nothing, True, True)
        End Select
    End Sub
#End Region


#Region "Setting"
    Private Sub Mt_ST_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mt_ST_Setting.Click
        MDL_Form_Load(Me, Frm_ST_Setting, Nothing, Nothing, True, True)
    End Sub
#End Region

#Region "Sms"
    Private Sub Z_SMS1_SMS_Send_Event(ByVal Message As String, ByVal Is_Error As Boolean, ByVal Str_Error As String) Handles Z_SMS1.SMS_Send_Event
    End Sub

    Private Sub Mt_SMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_SMS_Setting.Click, Mt_SMS_Send_List.Click, Mt_SMS_Modem_Setting.Click, Mt_SMS_G_Send.Click, Mt_SMS_Recive_List.Click, Mt_SMS_Recive.Click, Mt_SMS_SendBGN.Click, Mt_SMS_SendList.Click, Mt_SMS_SendOne.Click, Z_SMS1.Recives_Click, Z_SMS1.Send_Click, Z_SMS1.Setting_Click, Mt_CRM_SMS_Setting.Click
        ' The SMS list is built on every click, before dispatch, but only the receive-list and
        ' send-list branches pass it on.
        Dim Ms As Magic_SMS() = MDL_SMS_Set_List(1)
        Select Case sender.name
            Case Mt_SMS_Modem_Setting.Name, "TS_Modem"
                MDL_Form_Load(Me, New frm_SMS_Setting, Nothing, Nothing, True, True)
            Case Mt_SMS_Setting.Name, "TS_Setting"
                ' The SMS internet settings form raises Panel_SMA; SMA_Panel answers it by opening
                ' the SMS panel and writing the chosen code back through the ByRef argument.
                Dim xfrm As New frm_SMS_Internet(Z_SMS1)
                AddHandler xfrm.Panel_SMA, AddressOf SMA_Panel
                MDL_Form_Load(Me, xfrm, Nothing, Nothing, True, True)
            Case Mt_SMS_SendOne.Name, "TS_Send"
                MDL_SMS_Send_Save(Me, 1, 0, Nothing, Nothing)
            Case Mt_SMS_SendList.Name
                MDL_Form_Load(Me, New frm_SMS_Send_List(Z_SMS1), Nothing, Nothing, True, True)
            Case Mt_SMS_Recive.Name
                ' Starts an internet receive directly on the shared component instead of opening a
                ' form.
                Z_SMS1.Recive_Internet(False)
            Case Mt_SMS_SendBGN.Name
                MDL_Form_Load(Me, New frm_SMS_Status(Z_SMS1), Nothing, Nothing, False, True)
            Case Mt_SMS_Recive_List.Name, "TS_Recives"
                MDL_Form_Load(Me, New frm_SMS_Recive_List(Z_SMS1, True, Ms), Nothing, Nothing, True, True)
            Case Mt_SMS_Send_List.Name
                MDL_Form_Load(Me, New frm_SMS_Recive_List(Z_SMS1, False, Ms), Nothing, Nothing, True, True)
            Case Mt_SMS_G_Send.Name
                Dim xfrm As New frm_SMS_G_Send
                ' Send reports from the bulk-send form are forwarded to subMain.SMS_Send_Report.
                AddHandler xfrm.SMS_Send_Report, AddressOf subMain.SMS_Send_Report
                MDL_Form_Load(Me, xfrm, Nothing, Nothing, True, True)
                xfrm.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only where it is attached with AddHandler; it connects the
    ''' SMS component once, then disables and disposes the sender so it cannot fire a second time.
    ''' </summary>
    Private Sub SMS_Time(ByVal sender As Object, ByVal e As System.EventArgs)
        Z_SMS1.Connect(Me, 0)
        sender.Enabled = False
        sender.Dispose()
    End Sub

    ''' <summary>
    ''' xCode is ByRef so the raising form receives the value returned by MDL_Form_SMA.
    ''' </summary>
    Private Sub SMA_Panel(ByVal Sender As Object, ByRef xCode As Long)
        xCode = MDL_Form_SMA(Me, Z_SH.Ze_Noe_Main.zn_SMS_Panel, True, False, Nothing, Nothing)
    End Sub
#End Region

#Region "Email"
    Private Sub Mt_Email_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Mt_Email_Setting.Click, Mt_Email_Send.Click, Mt_Email_Recive.Click, Mt_Email_Reciv_List.Click, Mt_Email_Send_List.Click, Mt_Email_User.Click, Z_Email1.Recive_Click, Z_Email1.Recives_Click, Z_Email1.Send_Click, Z_Email1.Setting_Click
        Select Case sender.name
            Case Mt_Email_Setting.Name
                MDL_Form_Load(Me, New frm_Email_Setting, Nothing, Nothing, True, True)
            Case Mt_Email_User.Name, "TS_Setting"
                MDL_Form_Load(Me, New frm_Email_User, Nothing, Nothing, True, True)
            Case Mt_Email_Send.Name, "TS_Send"
                ' Sends one email with no preset values; the component itself handles the rest.
                Z_Email1.Send_One(Me, Nothing, Nothing, Nothing, Nothing)
            Case Mt_Email_Recive.Name, "TS_Recive"
                ' These three email forms get False as the last argument to MDL_Form_Load, where
                ' the other branches pass True.
                MDL_Form_Load(Me, New frm_Email_Recive(Z_Email1), Nothing, Nothing, True, False)
            Case Mt_Email_Reciv_List.Name, "TS_Recives"
                MDL_Form_Load(Me, New frm_Email_Recive_List(Z_Email1, True), Nothing, Nothing, True, False)
            Case Mt_Email_Send_List.Name, "TS_Sends"
                MDL_Form_Load(Me, New frm_Email_Recive_List(Z_Email1, False), Nothing, Nothing, True, False)
        End Select
    End Sub

    Private Sub Z_Email1_Send_Complete(ByVal Sender As ESH.Email.EmailClass.ZE_Mail, ByVal Is_Error As Boolean, ByVal Str_Error As String) Handles Z_Email1.Send_Complete
    End Sub
#End Region

#Region "Setting"
    Private Sub Show_Panel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Show_Panel.Click
        ' A Left of zero or more means the panel is on screen, so ">" asks the timer to slide it
        ' out; a negative Left gives "<" to slide it back in. In both cases the button stays
        ' disabled until the timer finishes, so a second click cannot reverse a slide halfway
        ' through.
        If Report_Panel.Left >= 0 Then
            sender.text = ">"
            sender.Enabled = False
            Timer1.Enabled = True
        ElseIf Report_Panel.Left < 0 Then
            sender.text = "<"
            sender.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Example with a panel 200 wide: hiding moves Left from 0 to -40, -80 and so on, and stops
    ''' after five ticks at -200. Showing climbs back by 40 per tick until it reaches 0.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Select Case Show_Panel.Text
            Case ">"
                Report_Panel.Left -= 40
                ' Keeps the toggle button on the panel's right edge while the panel moves.
                Show_Panel.Left = Report_Panel.Left + Report_Panel.Width
                If Report_Panel.Left <= Report_Panel.Width * -1 Then
                    Timer1.Enabled = False
                    ' Once the panel is fully hidden the button is parked at the window's left
                    ' edge.
                    Show_Panel.Left = 0
                    Show_Panel.Enabled = True
                End If
            Case "<"
                Report_Panel.Left += 40
                Show_Panel.Left = Report_Panel.Left + Report_Panel.Width
                If Report_Panel.Left >= 0 Then
                    ' Clamps the overshoot when the width is not a multiple of 40. Example: with
                    ' width 210, Left goes from -10 to 30 and is reset to 0.
                    Report_Panel.Left = 0
                    Show_Panel.Left = Report_Panel.Left + Report_Panel.Width
                    Timer1.Enabled = False
                    Show_Panel.Enabled = True
                End If
        End Select
    End Sub

    Public Sub Load_Report_Short()
        Dim dtRows As New DataTable
        ' Loads main reports with BGN set that are either public or belong to the logged-in user.
        ' If the query fails the method returns and the panel keeps its current buttons.
        If Not E_Data.Open_Data(Me, dtRows, "Select * from User_Save_Report Where IS_Main = 1 AND BGN = 1 AND (IS_Public = 1 OR Code_User =" & ESH_User.z_User.Code_User & ")", True) Then Return

        Dim Btn As Button
        ' Clearing first means repeated calls replace the buttons instead of adding duplicates.
        Report_Panel.Controls.Clear()
        Try
            For k As Integer = 0 To dtRows.Rows.Count - 1
                Btn = New Button()
                AddHandler Btn.Click, AddressOf xReport_BTn_Click
                Btn.BackColor = G_Cmd_BackColor
                Btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
                Btn.UseVisualStyleBackColor = False
                Btn.Left = 5
                ' Buttons are 35 high on a 36-pixel pitch, which leaves 1 pixel between them. Row
                ' 0 sits at top 5, row 2 at 77.
                Btn.Top = k * 36 + 5
                ' The width leaves a 5-pixel margin on each side of the panel.
                Btn.Width = Report_Panel.Width - 10
                Btn.Height = 35
                Btn.Visible = True
                ' Each button carries its report's ID_SR as Name and Noe_Report as Tag, so
                ' whichever code receives the button as sender can read both.
                Btn.Name = dtRows.Rows(k).Item("ID_SR")
                Btn.Text = dtRows.Rows(k).Item("Name_SR")
                Btn.Tag = dtRows.Rows(k).Item("Noe_Report")
                ' All buttons share CMS_Report as their context menu.
                Btn.ContextMenuStrip = CMS_Report
                Report_Panel.Controls.Add(Btn)
            Next
        Catch ex As Exception
            ' A row error stops the loop and is reported; any buttons already added stay on the
            ' panel.
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the statements in array order and skips empty entries. It stops at the first failing
    ''' statement and returns Nothing, which a Boolean function turns into False, so the statements
    ''' after the failure never run.
    ''' </summary>
    Private Function SP_Command_For(ByVal SP_SQL() As String) As Boolean
        For k As Integer = 0 To SP_SQL.Length - 1
            If SP_SQL(k) = "" Then Continue For
            If Not E_Data.Sql_Command(Me, SP_SQL(k), True, "", Nothing) Then Return Nothing
        Next
        Return True
    End Function

#End Region

End Class
