''' <summary>
''' Formats dates as year/month/day strings and spells them out in words. Mdl_Date_Load turns a
''' DateTime into a zero-padded Persian-calendar string, or into a Hijri string when given an
''' adjustment. Mdl_Date_Add parses a Persian string, shifts it by whole days and formats it again.
''' Mdl_Date_sale builds a worded form, using Mdl_Date_Mah for month names. Pdate and Hdate are
''' shared instances, so an adjustment set on Hdate carries over to later calls.
''' </summary>
Module MdlsDate
    Public HijriAdjustment As Integer = -2
    Public Pdate As New Globalization.PersianCalendar
    Public Hdate As New Globalization.HijriCalendar
    ''' <summary>
    ''' Month and day are padded to two digits and the year is not. For example, month 7 and day 5
    ''' become "07" and "05".
    ''' </summary>
    Function Mdl_Date_Load(ByVal thisDate As DateTime) As String
        Dim uyear, umonth, uday As Object
        uyear = Pdate.GetYear(thisDate)
        umonth = Pdate.GetMonth(thisDate)
        uday = Pdate.GetDayOfMonth(thisDate)
        If umonth.ToString.Length = 1 Then umonth = "0" & umonth
        If uday.ToString.Length = 1 Then uday = "0" & uday

        Mdl_Date_Load = uyear & "/" & umonth & "/" & uday
    End Function
    ''' <summary>
    ''' xDate must hold three slash-separated numbers that are valid in the Persian calendar, or
    ''' ToDateTime throws. A negative dAdd steps back, and adding 1 to a month's last day rolls over
    ''' to day 01 of the next month.
    ''' </summary>
    Function Mdl_Date_Add(ByVal xDate As String, ByVal dAdd As Long) As String
        Dim uyear, umonth, uday As Object
        Dim xVar As Object() = Split(xDate, "/")
        ' The time part has no effect, because only year, month and day are read back.
        Dim tDate As DateTime = Pdate.ToDateTime(xVar(0), xVar(1), xVar(2), 1, 1, 1, 1)
        tDate = DateAdd(DateInterval.Day, dAdd, tDate)
        uyear = Pdate.GetYear(tDate)
        umonth = Pdate.GetMonth(tDate)
        uday = Pdate.GetDayOfMonth(tDate)
        If umonth.ToString.Length = 1 Then umonth = "0" & umonth
        If uday.ToString.Length = 1 Then uday = "0" & uday

        Mdl_Date_Add = uyear & "/" & umonth & "/" & uday
    End Function
    ''' <summary>
    ''' HijriAdj must be between -2 and 2 or the calendar throws. The value stays on the shared
    ''' Hdate after this call returns.
    ''' </summary>
    Function Mdl_Date_Load(ByVal thisDate As DateTime, ByVal HijriAdj As Long) As String
        Hdate.HijriAdjustment = HijriAdj
        Dim uyear, umonth, uday As Object
        uyear = Hdate.GetYear(thisDate)
        umonth = Hdate.GetMonth(thisDate)
        uday = Hdate.GetDayOfMonth(thisDate)
        If umonth.ToString.Length = 1 Then umonth = "0" & umonth
        If uday.ToString.Length = 1 Then uday = "0" & uday

        Mdl_Date_Load = uyear & "/" & umonth & "/" & uday
    End Function
    ''' <summary>
    ''' Leaving thisDate at its default makes the function use Date_Fa instead, and when Date_Fa is
    ''' also empty the result is Nothing.
    ''' </summary>
    Function Mdl_Date_sale(Optional ByVal thisDate As DateTime = #12:00:00 AM#, Optional ByVal Date_Fa As String = "") As String
        Dim uday, umonth, uyear As String
        If thisDate <> #12:00:00 AM# Then
            uday = Pdate.GetDayOfMonth(thisDate)
            umonth = Pdate.GetMonth(thisDate)
            uyear = Pdate.GetYear(thisDate)
        Else
            If Date_Fa = "" Then Return Nothing
            Dim xVar() As String = Split(Date_Fa, "/")
            uyear = xVar(0)
            umonth = xVar(1)
            uday = xVar(2)
        End If
        ' The result is the day, then the month name with its suffix, then the year after a fixed
        ' word, with digits passed through ESH_Adad.ConvertNumber. A padded month string such as
        ' "07" converts implicitly to 7.
        uday = " " & ESH_Adad.ConvertNumber(uday)
        umonth = Mdl_Date_Mah(umonth, True)
        uyear = " سال " & ESH_Adad.ConvertNumber(uyear)
        Return uday & " " & umonth & uyear

    End Function

    ''' <summary>
    ''' Maps a Persian month number from 1 to 12 to its name. Any other number gives an empty name,
    ''' or only the suffix when is_Mah is True. The function has no declared return type, so it
    ''' returns Object.
    ''' </summary>
    Function Mdl_Date_Mah(ByVal Mah As Integer, ByVal is_Mah As Boolean)
        Dim xstr As String = ""
        Select Case Mah
            Case 1
                xstr = "فروردين"
            Case 2
                xstr = "ارديبهشت"
            Case 3
                xstr = "خرداد"
            Case 4
                xstr = "تير"
            Case 5
                xstr = "مرداد"
            Case 6
                xstr = "شهريور"
            Case 7
                xstr = "مهر"
            Case 8
                xstr = "آبان"
            Case 9
                xstr = "آذر"
            Case 10
                xstr = "دي"
            Case 11
                xstr = "بهمن"
            Case 12
                xstr = "اسفند"
        End Select
        If is_Mah Then xstr = xstr & " ماه"
        Return xstr
    End Function
    ''' <summary>
    ''' Does the same lookup for Hijri months but has no suffix option, and an out-of-range number
    ''' gives "".
    ''' </summary>
    Function Mdl_Date_Mah(ByVal Mah As Integer)
        Dim xstr As String = ""
        Select Case Mah
            Case 1
                xstr = "محرم"
            Case 2
                xstr = "صفر"
            Case 3
                xstr = "ربیع الاول"
            Case 4
                xstr = "ربیع الثانی"
            Case 5
                xstr = "جمادی الاول"
            Case 6
                xstr = "جمادی الثانی"
            Case 7
                xstr = "رجب"
            Case 8
                xstr = "شعبان"
            Case 9
                xstr = "رمضان"
            Case 10
                xstr = "شوال"
            Case 11
                xstr = "ذیقعده"
            Case 12
                xstr = "ذیحجه"
        End Select
        Return xstr
    End Function
End Module
