' Stand-in for ESH.Public.Poblic: the shared services object (null handling, encryption, wait box, user log).
Imports System.Security.Cryptography
Imports System.Text
Namespace ESH.Public
    Public Class Poblic
        Public Form_BackColor As Color
        Public Cmd_BackColor As Color

        Public Sub New(ByVal cForm_BackColor As Color, ByVal cCmd_BackColor As Color)
            Form_BackColor = cForm_BackColor
            Cmd_BackColor = cCmd_BackColor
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

        Public Function Mdl_EncryptStr(ByVal cText As String, ByVal cKey As String) As String
            Dim xByte() As Byte = Encoding.UTF8.GetBytes(If(cText, ""))
            Using xAes As Aes = Mdl_Aes(If(cKey, "")), xEnc As ICryptoTransform = xAes.CreateEncryptor()
                Return Convert.ToBase64String(xEnc.TransformFinalBlock(xByte, 0, xByte.Length))
            End Using
        End Function

        ' Text that is empty or was not written by Mdl_EncryptStr with this key reads back as "".
        Public Function Mdl_DecryptStr(ByVal cText As String, ByVal cKey As String) As String
            If String.IsNullOrEmpty(cText) Then Return ""
            Try
                Dim xByte() As Byte = Convert.FromBase64String(cText.Trim)
                Using xAes As Aes = Mdl_Aes(If(cKey, "")), xDec As ICryptoTransform = xAes.CreateDecryptor()
                    Return Encoding.UTF8.GetString(xDec.TransformFinalBlock(xByte, 0, xByte.Length))
                End Using
            Catch ex As FormatException
                Return ""
            Catch ex As CryptographicException
                Return ""
            End Try
        End Function
    End Class
    Public Class User
        Public Enum ZS_User_Log
            None
        End Enum
        Public Enum ZS_User_Levle
            None
        End Enum
    End Class
    Public Class _Date
    End Class
    Public Class Adad_To_Harf
    End Class
    Public Class Magic_SMS
    End Class
End Namespace
