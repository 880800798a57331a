''' <summary>
''' Starts the program and holds small shared handlers. Main hooks up the log and message events and
''' loads graphic and shortcut settings. It then signs the user in from the command line or through
''' the splash form before showing MdiMainForm, and any error ends the application. SMS_Send_Report
''' passes a form's grid table to a report preview.
''' </summary>
Module subMain

    Sub Main()
        Isme = False
        ' From this line on, any error jumps to error1, which shows and reports it and then ends
        ' the process.
        On Error GoTo error1
        AddHandler ESH_Public.User_Log_Event, AddressOf Sarresid_User_Log
        AddHandler ESH_User.MSG_Box, AddressOf MSH_BOX
        ' The argument DEBUG, in any letter case, turns on the step message boxes below.
        If Command.ToUpper = "DEBUG" Then
            debug_Mode = True
        End If
        If debug_Mode Then MsgBox("1-First")
        If debug_Mode Then MsgBox("2-ESH.Data.Set_New")
        If debug_Mode Then MsgBox("3-ESH_SData.Dir_Server")
        If debug_Mode Then MsgBox("4-Mdl_Setting_File_Load")
        If debug_Mode Then MsgBox("5-ESH_SData.Database_Open")
        If debug_Mode Then MsgBox("6-Mdl_Setting_Update_Master")
        If debug_Mode Then MsgBox("7-Mdl_Setting_Data_load")
        If debug_Mode Then MsgBox("8-Mdl_LockLoad")
        MdlsGraphic.Mdl_Graphic_Setting_Load()
        If debug_Mode Then MsgBox("10-Mdl_Graphic_Setting_Load")
        Mdls_Sarresid.MDL_Short_Load()
        If debug_Mode Then MsgBox("11-MDL_Short_Load")

        ' Command is split on "&" and its first part is ignored. A second part such as
        ' "U,Code_Comp,Code_Dore,user,password" signs in directly. A third part starting with "R"
        ' restores Dore_DbName from the text after its second character, so "R,file" restores from
        ' "file". A non-numeric user code fails conversion and lands in error1.
        Dim xCom() As String = Split(Command, "&"), xCom_Sub() As String
        If xCom.Length > 1 Then
            If Strings.Left(xCom(1), 1) = "U" Then
                xCom_Sub = Split(xCom(1), ",")
                If Mdl_UserCheck(Frm_ST_Load, xCom_Sub(1), xCom_Sub(2), xCom_Sub(3), xCom_Sub(4)) Then
                    If xCom.Length > 2 Then
                        If Left(xCom(2), 1) = "R" Then
                            ESH_Back.Restore_Database(Frm_ST_Load, Dore_DbName, Mid(xCom(2), 3))
                        End If
                    End If
                    MdiMainForm.Show()
                End If
            Else
                Dim Fr_Lgon As New Frm_Splash(True)
                ' Only a Yes result from the splash form opens the main form, and any other result
                ' lets Main return.
                If Fr_Lgon.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    MdiMainForm.Show()
                End If
            End If
        Else
            Dim Fr_Lgon As New Frm_Splash(True)
            If Fr_Lgon.ShowDialog = Windows.Forms.DialogResult.Yes Then
                MdiMainForm.Show()
            End If
        End If
Exit_End:
        Exit Sub
error1:
        MsgBox(Err.Description)
        E_Error.Error_Box(Err(), Frm_ST_Load, "Main")
        End
    End Sub

    Sub MSH_BOX(ByVal Message As String)
        E_Error.MDL_MsgBox(Message)
    End Sub
    ''' <summary>The print of the sent-SMS report: the rows of Tablename, which the report form shows, in the report preview.</summary>
    Public Sub SMS_Send_Report(ByVal Meform As Object, ByVal Tablename As String)
        Dim FrmPrv As New Frm_Prv(Meform.Text, Zen_Noe_Prv.zn_C_SMS_Send, Nothing)
        For Each DGW As DataGridView In CType(Meform, Form).Controls.OfType(Of DataGridView)()
            ' If several grids show the named table the last one wins, and if none does, Report is
            ' left unset.
            If TypeOf DGW.DataSource Is DataTable AndAlso DGW.DataSource.TableName = Tablename Then FrmPrv.Report = DGW.DataSource
        Next
        MDL_Form_Load(Meform, FrmPrv, Nothing, Nothing, False, True)
    End Sub

End Module
