' Stand-in for ESH.Public.Z_CompressedString: text kept compressed (deflate) and encrypted with a passphrase, as Base64.
Imports System.IO
Imports System.IO.Compression
Namespace ESH.Public
    Public Class Z_CompressedString
        Private ReadOnly xEncoding As Text.Encoding
        Private xText As String = ""
        Public Passphrase As String = ""

        Public Sub New(ByVal cEncoding As Text.Encoding)
            xEncoding = cEncoding
        End Sub

        Public Property UnCompressed As String
            Get
                Return xText
            End Get
            Set(ByVal value As String)
                xText = If(value, "")
            End Set
        End Property

        Public Property Compressed As String
            Get
                Using xMem As New MemoryStream
                    Using xZip As New DeflateStream(xMem, CompressionMode.Compress, True)
                        Dim xByte() As Byte = xEncoding.GetBytes(xText)
                        xZip.Write(xByte, 0, xByte.Length)
                    End Using
                    Return Poblic.Mdl_Crypt(xMem.ToArray, Passphrase, True)
                End Using
            End Get
            Set(ByVal value As String)
                Dim xByte() As Byte = Poblic.Mdl_Crypt(If(value, ""), Passphrase)
                If xByte Is Nothing Then xText = "" : Exit Property
                Using xZip As New DeflateStream(New MemoryStream(xByte), CompressionMode.Decompress), xRead As New StreamReader(xZip, xEncoding)
                    xText = xRead.ReadToEnd
                End Using
            End Set
        End Property
    End Class
End Namespace
