' Stand-in for ESH.Public.Magic_SMS: a kind of SMS text, the table it is read from and its placeholders.
Namespace ESH.Public
    Public Class Magic_SMS
        Public Structure Magic_Item
            Public Code As String
            Public Field As String
            Public Caption As String
            Public Value As String
        End Structure
        Public ID As Integer
        Public Caption As String
        Public Name_Table As String
        Public Field_Key As String
        Public Color As Color
        Public Items As New List(Of Magic_Item)

        Public Sub New(ByVal cID As Integer, ByVal cCaption As String, ByVal cName_Table As String, ByVal cField_Key As String, ByVal cColor As Color)
            ID = cID : Caption = cCaption : Name_Table = cName_Table : Field_Key = cField_Key : Color = cColor
        End Sub

        ' A placeholder (e.g. "@NAME@") and the column or SQL expression that gives its value.
        Public Sub Add(ByVal cCode As String, ByVal cField As String, ByVal cCaption As String, ByVal cValue As String)
            Items.Add(New Magic_Item With {.Code = cCode, .Field = cField, .Caption = cCaption, .Value = cValue})
        End Sub
    End Class
End Namespace
