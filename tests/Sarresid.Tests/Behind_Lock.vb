' Where the tests begin: the program's start steps before the lock (Frm_Splash.Load_Main 0 to 4), the
' steps after it (6, 7), then the sample period opened as a login opens it. Message boxes answer OK.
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
End Module
