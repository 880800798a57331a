' Where the tests begin: the program's start steps before the lock (Frm_Splash.Load_Main 0 to 4), the
' steps after it (6, 7), then the sample period opened as a login opens it. Message boxes answer OK.
' Beside it, what the job tests share: a parameterized command and the answer to a modal dialog.
Imports Sarresid

Module Behind_Lock
    Private Opened As Boolean

    Public ReadOnly Property Load_Form As Form
        Get
            Return Sarresid.My.MyProject.Forms.Frm_ST_Load
        End Get
    End Property

    Public Sub Open()
        E_Error.Answer = MsgBoxResult.Ok
        If Opened Then Exit Sub
        Assert.True(ESH_SData.Dir_Server(ID_Server))
        Assert.True(Mdl_Setting_File_Load())
        Assert.True(ESH_SData.Database_Open(ESH_SData.db_Name, ESH_SData.db_Name, "\Setting\", True))
        Mdl_Setting_Update_Master()
        Assert.True(Mdl_Setting_Data_load())
        ' What the lock step sets up, without its check (which refuses on every machine here).
        ESH_Lock = New ESH.HardLock.E_Lock(E_Error, ESH_Public)
        Mdl_Graphic_Setting_Load()
        MDL_Short_Load()
        Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
        Opened = True
    End Sub
    ' The rights a login of the administrator gives.
    Public Sub As_Admin()
        With ESH_User.z_User
            .User_New = True : .User_Edit = True : .User_Delete = True : .Level_User = ESH.Public.User.ZS_User_Levle.zAdmin
            .Code_User = Val(E_Data.Find_Data(Nothing, "Select Min(Code_User) From User_Setting"))
            .Sanad_New = True : .Sanad_Edit = True : .Sanad_Delete = True : .Sanad_View = True
        End With
    End Sub
    Public Function Exec(ByVal Sql As String, ParamArray V As Object()) As Boolean
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        For i As Integer = 0 To V.Length - 1
            P.Add("@p" & i, If(TypeOf V(i) Is String, SqlDbType.VarChar, SqlDbType.Int), V(i))
        Next
        Return E_Data.ExecuteNonquery(Nothing, Sql, CommandType.Text, P.Params, True, 0)
    End Function
    ' A modal dialog the form opens is answered from a timer that runs inside its modal loop.
    Public Sub On_Modal(Of T As Form)(ByVal Act As Action(Of T))
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim F As T = Application.OpenForms.OfType(Of T).LastOrDefault
                                If F Is Nothing OrElse Not F.Modal Then Exit Sub
                                Tm.Stop()
                                Try
                                    Act(F)
                                Finally
                                    F.Close()
                                    ' A dialog that refuses to close (the voucher dialog after a refused save) is
                                    ' closed anyway, so the test fails on its result instead of waiting.
                                    If Not F.IsDisposed AndAlso F.Visible Then
                                        Dim C = F.GetType.GetField("isClose", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                        If C IsNot Nothing Then C.SetValue(F, True)
                                        F.Close()
                                    End If
                                End Try
                            End Sub
        Tm.Start()
    End Sub
    ' A period of company 1 for the given year, made as the period form makes it, its database made
    ' on its first open, where [In] runs before the sample period is opened again; or removed.
    Public Sub New_Period(ByVal Code As Integer, ByVal Year As String, ByVal Make As Boolean, Optional ByVal [In] As Action = Nothing)
        ESH_SData.Sql_Command(Nothing, "Delete From E_Dore Where Code_Dore = " & Code)
        ESH_SData.Sql_Command(Nothing, "Drop Schema If Exists EHS_Maly_1_" & Code & " Cascade")
        If Not Make Then Exit Sub
        Dim P As New Frm_ST_Dore
        P.Show()
        P.TextBox1.Text = Code : P.TextBox2.Text = "دوره " & Code : P.Z_SH_Company.z_ID = 1
        P.Z_Date1.Text = Year & "/01/01" : P.Z_Date2.Text = Year & "/12/29"
        P.CmdSave_Click(Nothing, Nothing)
        P.Close()
        Dim Keep As ESH.Data.Databank = E_Data
        Try
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, Code, True))
            If [In] IsNot Nothing Then [In]()
        Finally
            E_Data = Keep
            Assert.True(Mdls_Sarresid.Mdl_Dore_Open(1, 1, True))
        End Try
    End Sub
End Module
