' Stand-in for ESH.Public.Poblic: the shared services object (null handling, encryption, wait box, user log).
Imports System.Security.Cryptography
Imports System.Text
Namespace ESH.Public
    Public Class Poblic
        Public Form_BackColor As Color
        Public Cmd_BackColor As Color

        Public Company_Name As String
        Public Company_Logo As Image
        ' Whether Mdl_Wait shows its notice (a setting of the program).
        Public IS_Wait As Boolean = True
        ' What Set_New was told: the program, its version, the lock serial and the user.
        Public Software_Name As String, Software_Version As String, Software_Serial As String, Software_User As String

        ' Raised by User_Log; the program writes it to its User_Opr table.
        Public Event User_Log_Event(ByVal Noe As User.ZS_User_Log, ByVal cCode As String, ByVal Description As String)

        Public Sub New(ByVal cForm_BackColor As Color, ByVal cCmd_BackColor As Color)
            Form_BackColor = cForm_BackColor
            Cmd_BackColor = cCmd_BackColor
        End Sub

        ' A value read from the database: Nothing for NULL, else the value itself.
        Public Function Null_Load(ByVal cValue As Object) As Object
            If cValue Is Nothing OrElse IsDBNull(cValue) Then Return Nothing
            Return cValue
        End Function

        ' A code for SQL text: NULL when there is none (nothing, empty or 0), else the code itself.
        Public Function Null_Save(ByVal cValue As Object) As String
            If cValue Is Nothing OrElse IsDBNull(cValue) Then Return "NULL"
            Dim xStr As String = Convert.ToString(cValue, Globalization.CultureInfo.InvariantCulture).Trim
            If xStr = "" OrElse (IsNumeric(xStr) AndAlso Val(xStr) = 0) Then Return "NULL"
            Return xStr
        End Function

        ' No arguments: the user has just logged in.
        Public Sub User_Log(Optional ByVal Noe As User.ZS_User_Log = User.ZS_User_Log.Login, Optional ByVal cCode As String = "", Optional ByVal Description As String = "")
            If Noe = User.ZS_User_Log.Login AndAlso Description = "" Then Description = "ورود كاربر"
            RaiseEvent User_Log_Event(Noe, If(cCode, ""), If(Description, ""))
        End Sub

        Public Sub Set_New(ByVal cSoftware As String, ByVal cVersion As String, ByVal cSerial As String, ByVal cUser As String)
            Software_Name = cSoftware : Software_Version = cVersion : Software_Serial = cSerial : Software_User = cUser
        End Sub

        ' Persian and Arabic digits to Latin ones, the thousands separators taken out.
        Public Function Export_Num(ByVal cText As Object) As String
            Dim xStr As String = Convert.ToString(cText)
            Dim xOut As New Text.StringBuilder
            For Each C As Char In xStr
                Select Case AscW(C)
                    Case &H6F0 To &H6F9 : xOut.Append(ChrW(AscW(C) - &H6F0 + 48))
                    Case &H660 To &H669 : xOut.Append(ChrW(AscW(C) - &H660 + 48))
                    Case AscW(","c), &H66C
                    Case &H66B : xOut.Append("."c)
                    Case Else : xOut.Append(C)
                End Select
            Next
            Return xOut.ToString
        End Function

        Public Function Mdl_Price_Format(ByVal cPrice As Object) As String
            Return String.Format("{0:N0}", Val(Export_Num(cPrice)))
        End Function

        ' A fresh name for a temporary table (#) or view, with the TMP_ prefix that Delete_TMP_View clears.
        Private Shared xRnd As New Random
        Public Function Get_TMP_Name(ByVal Name_Form As String, Optional ByVal IsTable As Boolean = True) As String
            Return If(IsTable, "#", "") & "TMP_" & Name_Form & "_" & DateTime.Now.Ticks Mod 100000000 & xRnd.Next(1000, 9999)
        End Function

        ' A notice over the form while it works.
        Public Sub Mdl_Wait(ByVal Meform As Control, Optional ByVal Message As String = "")
            If Not IS_Wait OrElse Meform Is Nothing Then Exit Sub
            Mdl_Wait_Remove(Meform)
            Dim xLbl As New Label With {.Name = "ESH_Wait", .Text = Message, .AutoSize = False, .TextAlign = ContentAlignment.MiddleCenter,
                .BorderStyle = BorderStyle.FixedSingle, .BackColor = Color.LightYellow, .RightToLeft = RightToLeft.Yes}
            xLbl.Size = New Size(Math.Min(360, Math.Max(1, Meform.ClientSize.Width - 20)), 60)
            xLbl.Location = New Point(Math.Max(0, (Meform.ClientSize.Width - xLbl.Width) \ 2), Math.Max(0, (Meform.ClientSize.Height - xLbl.Height) \ 2))
            Meform.Controls.Add(xLbl)
            xLbl.BringToFront()
            Meform.Cursor = Cursors.WaitCursor
            xLbl.Refresh()
        End Sub

        Public Sub Mdl_Wait_Remove(ByVal Meform As Control)
            If Meform Is Nothing Then Exit Sub
            For Each xCtl As Control In Meform.Controls.Find("ESH_Wait", False)
                Meform.Controls.Remove(xCtl)
                xCtl.Dispose()
            Next
            Meform.Cursor = Cursors.Default
        End Sub

        ' AES-256-CBC. The key is SHA-256 of the key text; the IV comes from the key too, so one text
        ' always gives one cipher text (the program finds a user by his encrypted password in SQL).
        Private Shared Function Mdl_Aes(ByVal cKey As String) As Aes
            Dim xAes As Aes = Aes.Create()
            Using xSha As SHA256 = SHA256.Create()
                xAes.Key = xSha.ComputeHash(Encoding.UTF8.GetBytes("K" & cKey))
                Dim xIV(15) As Byte
                Array.Copy(xSha.ComputeHash(Encoding.UTF8.GetBytes("V" & cKey)), xIV, 16)
                xAes.IV = xIV
            End Using
            xAes.Mode = CipherMode.CBC
            xAes.Padding = PaddingMode.PKCS7
            Return xAes
        End Function

        ' Bytes encrypted with the key, as Base64.
        Friend Shared Function Mdl_Crypt(ByVal xByte() As Byte, ByVal cKey As String, ByVal Is_Encrypt As Boolean) As String
            Using xAes As Aes = Mdl_Aes(If(cKey, "")), xEnc As ICryptoTransform = xAes.CreateEncryptor()
                Return Convert.ToBase64String(xEnc.TransformFinalBlock(xByte, 0, xByte.Length))
            End Using
        End Function

        ' Base64 text decrypted with the key; Nothing when it is not what Mdl_Crypt wrote with this key.
        Friend Shared Function Mdl_Crypt(ByVal cText As String, ByVal cKey As String) As Byte()
            Try
                Dim xByte() As Byte = Convert.FromBase64String(cText.Trim)
                Using xAes As Aes = Mdl_Aes(If(cKey, "")), xDec As ICryptoTransform = xAes.CreateDecryptor()
                    Return xDec.TransformFinalBlock(xByte, 0, xByte.Length)
                End Using
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is CryptographicException OrElse TypeOf ex Is ArgumentException
                Return Nothing
            End Try
        End Function

        Public Function Mdl_EncryptStr(ByVal cText As String, ByVal cKey As String) As String
            Return Mdl_Crypt(Encoding.UTF8.GetBytes(If(cText, "")), cKey, True)
        End Function

        ' Text that is empty or was not written by Mdl_EncryptStr with this key reads back as "".
        Public Function Mdl_DecryptStr(ByVal cText As String, ByVal cKey As String) As String
            If String.IsNullOrEmpty(cText) Then Return ""
            Dim xByte() As Byte = Mdl_Crypt(cText, cKey)
            Return If(xByte Is Nothing, "", Encoding.UTF8.GetString(xByte))
        End Function
    End Class
End Namespace
