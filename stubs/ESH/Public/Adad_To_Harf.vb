' Stand-in for ESH.Public.Adad_To_Harf: a number in Persian words.
Namespace ESH.Public
    Public Class Adad_To_Harf
        Public Enum Exchange
            None = 0
            Rial = 1
            Toman = 2
        End Enum
        Private Shared ReadOnly Yekan() As String = {"", "يك", "دو", "سه", "چهار", "پنج", "شش", "هفت", "هشت", "نه",
            "ده", "يازده", "دوازده", "سيزده", "چهارده", "پانزده", "شانزده", "هفده", "هجده", "نوزده"}
        Private Shared ReadOnly Dahgan() As String = {"", "", "بيست", "سي", "چهل", "پنجاه", "شصت", "هفتاد", "هشتاد", "نود"}
        Private Shared ReadOnly Sadgan() As String = {"", "يكصد", "دويست", "سيصد", "چهارصد", "پانصد", "ششصد", "هفتصد", "هشتصد", "نهصد"}
        Private Shared ReadOnly Rade() As String = {"", " هزار", " ميليون", " ميليارد", " هزار ميليارد", " ميليون ميليارد"}

        ' The whole part of the number, in words joined with " و " (12500 = "دوازده هزار و پانصد").
        Public Function ConvertNumber(ByVal Number As Object, Optional ByVal cExchange As Exchange = Exchange.None) As String
            Dim xNum As Decimal = Decimal.Truncate(CDec(Val(Convert.ToString(Number).Replace(",", ""))))
            Dim xStr As String = If(xNum = 0, "صفر", "")
            If xNum < 0 Then xNum = -xNum
            Dim I As Integer = 0
            Do While xNum > 0
                Dim xSe As Integer = CInt(xNum Mod 1000)
                ' A thousand is "هزار", not "يك هزار".
                If xSe > 0 Then xStr = If(xSe = 1 AndAlso I = 1, "هزار", Se_Ragham(xSe) & Rade(I)) & If(xStr = "", "", " و " & xStr)
                xNum = Decimal.Truncate(xNum / 1000) : I += 1
            Loop
            If Val(Convert.ToString(Number).Replace(",", "")) < 0 Then xStr = "منفي " & xStr
            Select Case cExchange
                Case Exchange.Rial : xStr &= " ريال"
                Case Exchange.Toman : xStr &= " تومان"
            End Select
            Return xStr
        End Function

        Private Shared Function Se_Ragham(ByVal N As Integer) As String
            Dim xPart As New List(Of String)
            If N >= 100 Then xPart.Add(Sadgan(N \ 100))
            N = N Mod 100
            If N >= 20 Then
                xPart.Add(Dahgan(N \ 10))
                If N Mod 10 > 0 Then xPart.Add(Yekan(N Mod 10))
            ElseIf N > 0 Then
                xPart.Add(Yekan(N))
            End If
            Return String.Join(" و ", xPart)
        End Function
    End Class
End Namespace
