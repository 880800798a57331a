Imports Sarresid

' The inventory and services menu jobs (issue 14), through the forms the menus open. Codes 54xx.
Public Class InventoryJobsTests
    Private Shared Function Exec(ByVal Sql As String, ParamArray V As Object()) As Boolean
        Dim P As New ESH.Data.Databank.ESH_ParametrCollection
        For i As Integer = 0 To V.Length - 1
            P.Add("@p" & i, If(TypeOf V(i) Is String, SqlDbType.VarChar, SqlDbType.Int), V(i))
        Next
        Return E_Data.ExecuteNonquery(Nothing, Sql, CommandType.Text, P.Params, True, 0)
    End Function
    Private Shared Function Q(ByVal S As String) As String
        Dim DS As New DataSet
        If Not E_Data.Open_Data(Nothing, DS, S, Nothing, "DB") Then Return "FAIL " & E_Error.Last_Message
        Dim R As New System.Text.StringBuilder
        For Each C As DataColumn In DS.Tables(0).Columns : R.Append(C.ColumnName & "|") : Next
        R.AppendLine()
        For Each Row As DataRow In DS.Tables(0).Rows
            R.AppendLine(String.Join("|", Row.ItemArray.Select(Function(x) x.ToString)))
        Next
        Return R.ToString
    End Function
    Private Shared Sub Log(ByVal S As String)
        IO.File.AppendAllText("/tmp/inv/out.txt", S & vbLf)
    End Sub

    ' A modal dialog the form opens is answered from a timer that runs inside its modal loop.
    Private Shared Sub On_Modal(Of T As Form)(ByVal Act As Action(Of T))
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                Dim F As T = Application.OpenForms.OfType(Of T).LastOrDefault
                                If F Is Nothing OrElse Not F.Modal Then Exit Sub
                                Tm.Stop()
                                Try
                                    Act(F)
                                Finally
                                    F.Close()
                                End Try
                            End Sub
        Tm.Start()
    End Sub

    ' The accounts, unit and kind the definitions point at.
    Private Shared Sub Seed()
        Behind_Lock.Open()
        ' The rights a login of the administrator gives.
        With ESH_User.z_User
            .User_New = True : .User_Edit = True : .User_Delete = True
            .Sanad_New = True : .Sanad_Edit = True : .Sanad_Delete = True : .Sanad_View = True
        End With
        Exec("Update A_Setting Set Len_Kala = 0")
        For Each H As String In {"5401", "5402", "5403"}
            Exec("Delete From H_Hesab Where Code_H = @p0", H)
            Exec("Insert Into H_Hesab(Code_H,Name_H,Code_GH,Code_HT,Code_Sath) Values(@p0,@p1,@p0,@p0,1)", H, "حساب " & H)
        Next
        Exec("Delete From A_Vahed Where Code_VH = @p0", 54)
        Exec("Insert Into A_Vahed(Code_VH,Name_VH) Values(@p0,@p1)", 54, "عدد")
        Exec("Delete From A_T_Kaka_Noe Where Code_A_KNoe = @p0", 54)
        Exec("Insert Into A_T_Kaka_Noe(Code_A_KNoe,Name_A_KNoe) Values(@p0,@p1)", 54, "كالا")
        Exec("Delete From A_Masol Where Code_A_Masol = @p0", 54)
        Exec("Insert Into A_Masol(Code_A_Masol,Name_A_Masol) Values(@p0,@p1)", 54, "مسئول")
        Exec("Delete From A_T_Groh Where Code_A_Groh = @p0", 54)
        Exec("Insert Into A_T_Groh(Code_A_Groh,Name_A_Groh,Code_A_GH,NG) Values(@p0,@p1,0,@p2)", 54, "گروه 54", "0-54")
    End Sub

    <Fact>
    Public Sub Scratch()
        IO.File.WriteAllText("/tmp/inv/out.txt", "")
        Seed()
        Log("seed: " & E_Error.Last_Message)
        ' warehouse
        For Each C As Integer In {5401, 5402}
            Exec("Delete From A_T_Anbar Where Code_AN = @p0", C)
            Dim F As New Frm_A_T_Anbar
            F.Show()
            Log("anbar load code " & F.txtCode.Text)
            F.txtCode.Text = C
            F.txtName.Text = "انبار " & C
            F.Z_Select1.z_ID = 54
            E_Error.Last_Message = ""
            F.CmdSave.PerformClick()
            Log("anbar save: " & E_Error.Last_Message)
            F.Close()
        Next
        Log(Q("Select * From A_T_Anbar"))
        ' class
        Exec("Delete From A_T_Hesab Where Code_AT = @p0", 54)
        Dim H As New Frm_A_T_Hesab
        H.Show()
        H.txtCode.Text = 54 : H.txtName.Text = "كالاي 54"
        E_Error.Last_Message = ""
        H.CmdSave.PerformClick()
        Log("hesab empty: " & E_Error.Last_Message)
        For Each Z In {H.Z_Hesab1, H.Z_Hesab2, H.Z_Hesab3, H.Z_Hesab6, H.Z_Hesab7} : Z.z_ID = "5401" : Next
        E_Error.Last_Message = ""
        H.CmdSave.PerformClick()
        Log("hesab save: " & E_Error.Last_Message)
        H.Close()
        Log(Q("Select * From A_T_Hesab"))
        ' goods
        For Each C As Integer In {5401, 5402}
            Exec("Delete From A_T_Kala Where Code_K = @p0", C)
            Dim K As New Frm_A_T_Kala(54)
            K.Show()
            Log("kala load code " & K.txtCode.Text & " " & E_Error.Last_Message)
            K.txtCode.Text = C : K.txtName.Text = "كالا " & C
            K.Z_S_Vahed.z_ID = 54 : K.Z_S_Hesab.z_ID = 54 : K.Z_S_Noe.z_ID = 54
            E_Error.Last_Message = ""
            K.CmdSave.PerformClick()
            Log("kala save: " & E_Error.Last_Message)
            K.Close()
        Next
        Log(Q("Select * From A_T_Kala"))
        Dim ST As New Frm_A_Setting
        ST.Show()
        ST.CmdSave.PerformClick()
        Log("setting: " & E_Error.Last_Message)
        ST.Close()
        Exec("Update A_Setting Set Code_H_K = @p0, Code_H_F = @p0", "5402")
        ' purchase
        Dim FK As New Frm_A_Faktor()
        FK.TableCode = 0 : FK.TableName = "11"
        FK.Show()
        Log("faktor load: " & E_Error.Last_Message & " code " & FK.txtCode.Text)
        E_Error.Last_Message = ""
        FK.CmdSave.PerformClick()
        Log("faktor no line: " & E_Error.Last_Message & " rows " & FK.DGW.RowCount)
        For Each C As Integer In {5401, 5402}
            On_Modal(Of Frm_A_F_Sabt)(Sub(S)
                                         S.Z_S_Anbar.z_ID = C
                                         S.Z_S_Kala.z_ID = C
                                         S.txtNUM.Text = "0"
                                         E_Error.Last_Message = ""
                                         S.CmdSave.PerformClick()
                                         Log("line zero: " & E_Error.Last_Message)
                                         S.txtNUM.Text = "10"
                                         S.Price_Vahed.z_Price = 1000
                                         S.CmdSave.PerformClick()
                                         Log("line save: " & E_Error.Last_Message)
                                     End Sub)
            FK.CmdSNew.PerformClick()
        Next
        Log("rows " & FK.DGW.RowCount)
        FK.Z_S_Hesab.z_ID = "5402"
        E_Error.Last_Message = ""
        FK.CmdSave.PerformClick()
        Log("faktor save: " & E_Error.Last_Message)
        FK.Close()
        Log(Q("Select * From A_Faktor"))
        Log(Q("Select * From A_Faktor_DTL"))
    End Sub
End Class
