' Stand-in for ESH.Public._Date: arithmetic on Persian (solar hijri) dates written yyyy/mm/dd.
Namespace ESH.Public
    Public Class _Date
        Private Shared ReadOnly PC As New Globalization.PersianCalendar

        ' The date moved by a number of months; a day past the end of the new month becomes its last
        ' day (1402/06/31 + 1 month = 1402/07/30). Text that is not such a date comes back as given.
        Public Function Mdl_Date_Add_Mah(ByVal cDate_Fa As String, ByVal Mah As Integer) As String
            Dim xPart() As String = Split(Trim(cDate_Fa), "/")
            If xPart.Length <> 3 Then Return cDate_Fa
            Try
                Dim xDate As DateTime = PC.ToDateTime(CInt(xPart(0)), CInt(xPart(1)), CInt(xPart(2)), 0, 0, 0, 0)
                xDate = PC.AddMonths(xDate, Mah)
                Return PC.GetYear(xDate).ToString("0000") & "/" & PC.GetMonth(xDate).ToString("00") & "/" & PC.GetDayOfMonth(xDate).ToString("00")
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is ArgumentException
                Return cDate_Fa
            End Try
        End Function
    End Class
End Namespace
