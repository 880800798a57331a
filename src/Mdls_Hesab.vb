' Provides account helpers. The account-level table is loaded into the shared H_Sath array with
' running length totals. The account and Sarfasl picker forms open modally and return the chosen
' code. Display names are looked up through database scalar functions and queries, with
' MdiMainForm as the owner form.
Imports ESH.Tools.Mdls
Imports ESH.Public
Imports ESH.Error
Imports ESH.Data


Module Mdls_Hesab
    ''' <summary>
    ''' Separators passed to the SQL name functions.
    ''' </summary>
    Public Const H_Default_Eleman As String = " / "
    Public Const H_Default_Eleman_SF As String = " | "
    Public Structure SaleMaly
        Dim ID_LiceenSe As Int64
        Dim Name_LicecenSe As String
        Dim Pic_LicecenSe As String
        Dim ID_Dore() As Int64
        Dim Name_Dore() As String
        Dim Name_Data_Dore() As String
        ''' <summary>
        ''' Resets every field to Nothing, so the arrays become Nothing rather than empty.
        ''' </summary>
        Sub Clear()
            ID_LiceenSe = Nothing
            Name_LicecenSe = Nothing
            Pic_LicecenSe = Nothing
            ID_Dore = Nothing
            Name_Dore = Nothing
            Name_Data_Dore = Nothing
        End Sub
    End Structure


    Public Structure H_Str_Sotoh
        Dim Code_Sath As Integer
        Dim Name_Sath As String
        Dim Len_Sath As Integer
        Dim Color_sath As Drawing.Color
        Dim Jame_Sath As Integer
    End Structure
    ''' <summary>
    ''' Stays Nothing until MDL_Hesab_Sotoh_Load runs.
    ''' </summary>
    Public H_Sath() As H_Str_Sotoh = Nothing
    Public Sub MDL_Hesab_Sotoh_Load(Meform As Form)
        ' Any failure jumps to Err_, which can leave H_Sath partly filled.
        On Error GoTo Err_

        Dim DS As New DataSet
        Dim rec As Integer
        E_Data.Open_Data(Meform, DS, "Select * from H_Sotoh Order By Code_Sath")
        Dim DT As DataTable = DS.Tables("DB")
        ' With zero rows this is ReDim H_Sath(-1), which gives an empty array.
        ReDim H_Sath(DT.Rows.Count - 1)
        For rec = 0 To DT.Rows.Count - 1
            ' Columns are read by position, so their order follows the H_Sotoh table layout.
            ' Strings convert implicitly to Integer.
            H_Sath(rec).Code_Sath = DT.Rows(rec).Item(0).ToString
            H_Sath(rec).Name_Sath = DT.Rows(rec).Item(1).ToString
            H_Sath(rec).Len_Sath = DT.Rows(rec).Item(2).ToString
            ' Column 3 holds a Win32 colour integer.
            H_Sath(rec).Color_sath = Drawing.ColorTranslator.FromWin32(DT.Rows(rec).Item(3))
            ' Jame_Sath is the running total of lengths. For example, lengths 2, 2 and 3 give 2, 4
            ' and 7.
            If rec = 0 Then
                H_Sath(rec).Jame_Sath = DT.Rows(rec).Item(2).ToString
            Else
                H_Sath(rec).Jame_Sath = H_Sath(rec - 1).Jame_Sath + H_Sath(rec).Len_Sath
            End If

        Next
        DT = Nothing
        ' Keeps a successful load from falling into the error handler.
        Exit Sub
Err_:   E_Error.Error_Box(Err, Meform, "MDL_Hesab_Sotoh_Load")
    End Sub
    Public Function MDL_Hesab_Load(Meform As Form, isSelect As Boolean, Optional ByVal cCode_GH As String = Nothing, Optional ByVal cCode_Sath As Integer = Nothing, Optional ByVal cCode_Hesab As String = Nothing, Optional isEndSelect As Boolean = True, Optional ByVal Caption As String = "") As String
        ' Late-bound through Object, so the property names are checked only at run time.
        Dim n_Hes As Object = New Frm_H_Hesab
        n_Hes.H_Sath_ID = cCode_Sath
        n_Hes.Code_GH = cCode_GH
        n_Hes.Meform = Meform
        n_Hes.Text = Caption
        n_Hes.isSelect = isSelect
        n_Hes.isEndSelect = isEndSelect
        n_Hes.cCode_Hesab = cCode_Hesab
        ' Only DialogResult.Yes yields a code. Any other result returns Nothing.
        Select Case n_Hes.showdialog(Meform)
            Case Windows.Forms.DialogResult.Yes
                MDL_Hesab_Load = n_Hes.Code_h
            Case Else
                MDL_Hesab_Load = Nothing
        End Select
        ' The form is disposed only after Code_h has been read.
        n_Hes.Dispose()

    End Function

    Public Function MDL_H_Name_Hesab(ByVal Code_H As String) As String
        ' Doubling single quotes keeps the code valid inside the SQL string literal.
        MDL_H_Name_Hesab = E_Data.Find_Data(MdiMainForm, "Select dbo.H_Name_Hesab( '" & Replace(Code_H, "'", "''") & "','" & H_Default_Eleman & "')")
    End Function
    Public Function MDL_H_Name_Sarfasl(ByVal Code_SF As Int64) As String
        ' Numeric codes are concatenated straight into the query.
        MDL_H_Name_Sarfasl = E_Data.Find_Data(MdiMainForm, "Select dbo.H_Name_Sarfasl(" & Code_SF & ")")
    End Function
    Public Function MDL_H_Name_Hesab(ByVal Code_H As String, ByVal Code_SF As Int64) As String
        MDL_H_Name_Hesab = E_Data.Find_Data(MdiMainForm, "Select dbo.H_Name_SFH( '" & Replace(Code_H, "'", "''") & "'," & Code_SF & ",'" & H_Default_Eleman & "','" & H_Default_Eleman_SF & "')")
    End Function
    Public Function MDL_H_Name_Project(ByVal Code_Pr As Int64) As String
        MDL_H_Name_Project = E_Data.Find_Data(MdiMainForm, "Select Name_Pr From H_Project Where Code_Pr =" & Code_Pr)
    End Function
    Public Function MDL_H_Name_Hazine(ByVal Code_Hz As Int64) As String
        MDL_H_Name_Hazine = E_Data.Find_Data(MdiMainForm, "Select Name_Hz From H_Hazineh Where Code_Hz =" & Code_Hz)
    End Function
    Public Function MDL_H_Name_Source(ByVal cSource As Int64) As String
        MDL_H_Name_Source = E_Data.Find_Data(MdiMainForm, "Select dbo.HS_Noe_Send(" & cSource & ")")

    End Function
    Public Function MDL_Sarfasl_Select(ByVal Meform As Form, ByVal cCode_H As String, Optional ByVal Is_Not_Hesab As Boolean = False) As Int64
        Dim n_SF As Object = New Frm_H_Sarfasl

        n_SF.TableCode = cCode_H
        n_SF.isSelect = True
        n_SF.Is_Not_Hesab = Is_Not_Hesab
        ' A non-Yes result returns Nothing, which is 0 for Int64.
        Select Case n_SF.showdialog(Meform)
            Case Windows.Forms.DialogResult.Yes
                MDL_Sarfasl_Select = n_SF.Code_SF
            Case Else
                MDL_Sarfasl_Select = Nothing
        End Select
        n_SF.Dispose()

    End Function

End Module
