Imports RALVELIN.Data
''' <summary>
''' Helpers that add branch columns and filters to report queries, but only when IS_Shobe is set.
''' Otherwise they return zero or an empty string, so callers can append the result unconditionally.
''' </summary>
Module MDLs_Shobe
    ''' <summary>
    ''' اضافه کردن ستون های شعبه در بخش تعریف گزارش
    ''' </summary>
    ''' <param name="xFind">ابجکت گزارسار</param>
    ''' <param name="Name_Table">نام جدولی که فیلدهای به گزارسار اضافه می شوند</param>
    ''' <param name="IS_Code">آیا کد شعبه اضافه شود</param>
    ''' <param name="IS_Name">آیا نام شعبه اضافه شود</param>
    ''' <returns>تعداد ستون اضافه شده</returns>
    Public Function SMA_Shobe_ADD(ByRef xFind As RALVELIN.Tools.Find_Object, ByVal Name_Table As String, _
                                  Optional ByVal IS_Code As Boolean = True, _
                                  Optional ByVal IS_Name As Boolean = True) As Integer
        ' Holds the number of report columns added; it stays zero when branches are off.
        SMA_Shobe_ADD = 0
        If IS_Shobe Then
            If IS_Code Then
                xFind.New_List(Name_Table & ".Code_Shobe", _
                "کد شعبه", _
                RALVELIN.Tools.Find_Object.Noe_Object.Noe_Code_OSt, -1, True)
                SMA_Shobe_ADD += 1
            End If
            If IS_Name Then
                ' The name column is a correlated subquery keyed on Name_Table.Code_Shobe, so
                ' Name_Table must match the table or alias in the caller's FROM.
                xFind.New_List("(Select Name_Shobe From S_Shobe SH Where SH.Code_Shobe = " & Name_Table & ".Code_Shobe)", _
                "نام شعبه", _
                RALVELIN.Tools.Find_Object.Noe_Object.Noe_Code_St, -1, True)
                SMA_Shobe_ADD += 1
            End If
        End If
    End Function
    ''' <summary>
    ''' اضافه کردن ستون های شعبه در بخش تعریف گزارش
    ''' </summary>
    ''' <param name="Name_Table">نام جدولی که فیلدهای به گزارسار اضافه می شوند</param>
    ''' <param name="Result">تعداد ستون اضافه شده</param>
    ''' <param name="IS_Code">آیا کد شعبه اضافه شود</param>
    ''' <param name="IS_Name">آیا نام شعبه اضافه شود</param>
    ''' <returns>دستور SQL</returns>
    Public Function SMA_Shobe_ADD(ByVal Name_Table As String, ByRef Result As Integer, _
                                  Optional ByVal IS_Code As Boolean = True, _
                                  Optional ByVal IS_Name As Boolean = True) As String
        ' Each fragment begins with a comma so it can follow the caller's last select column
        ' directly.
        Dim SQL_Str As String = ""
        If IS_Shobe Then
            If IS_Code Then
                SQL_Str = "," & Name_Table & ".Code_Shobe as [کد شعبه]"
                Result += 1
            End If
            If IS_Name Then
                SQL_Str &= ",(Select Name_Shobe From S_Shobe SH Where SH.Code_Shobe = " & Name_Table & ".Code_Shobe)" & _
                " as [نام شعبه]"
                Result += 1
            End If
        End If
        SMA_Shobe_ADD = SQL_Str
    End Function
    ''' <summary>
    ''' دستور اعمال فیلتر
    ''' </summary>
    ''' <param name="Name_Table">نام جدول دارای شعبه</param>
    ''' <param name="IS_Master_View">آیا مشخصه ستون مد نظر نمایش داده شود</param>
    ''' <returns>دستور SQL</returns>
    Public Function SMA_Shobe_Filter(ByVal Name_Table As String, Optional ByVal IS_Master_View As Boolean = False) As String
        SMA_Shobe_Filter = ""
        If IS_Shobe Then
            ' A Code_Shobe of zero or less means no branch restriction, and no filter is emitted.
            If Code_Shobe > 0 Then
                ' The fragment begins with " AND ", so the caller's query must already have a
                ' WHERE clause.
                SMA_Shobe_Filter = " AND " & Name_Table & ".Code_Shobe = " & Code_Shobe
                If IS_Master_View Then
                    ' Master view also keeps rows with no branch. Example: Code_Shobe 3 and table
                    ' T give " AND (T.Code_Shobe = 3 OR T.Code_Shobe IS NULL )".
                    SMA_Shobe_Filter = " AND (" & Name_Table & ".Code_Shobe = " & Code_Shobe & " OR " & Name_Table & ".Code_Shobe IS NULL )"
                End If
            End If
        End If
    End Function
 
#Region "Load - Save"
    Public Function Shobe_Load(ByRef Z_Shobe As Z_SH) As Boolean
        Z_Shobe.Visible = IS_Shobe
        Z_Shobe.Width += 1
        ' With a current branch set, the picker is fixed to it and locked.
        If Code_Shobe > 0 Then
            Z_Shobe.z_ID = Code_Shobe
            Z_Shobe.Enabled = False
        End If

    End Function

 
#End Region
End Module
