Imports System.Xml.Linq
''' <summary>
''' Settings kept in the program's XML files (Graphic_Skins.EGF, Graphic_<user>.EGF):
''' &lt;Root&gt;&lt;Section&gt;&lt;Name&gt;Value&lt;/Name&gt;...&lt;/Section&gt;&lt;/Root&gt;.
''' </summary>
Module MdlsXML
    ''' <summary>
    ''' Reads the values of a section into ObjectSt, each by its Name, or by its place when it has
    ''' none. A missing file, section or name leaves the value as it was.
    ''' </summary>
    Public Function Mdl_XML_Read(ByVal Section As String, ByVal File_Name As String, ByVal Root As String, ByRef ObjectSt() As MdlsPoblic.ObjectSet) As Boolean
        Try
            Dim xFile As String = IO.Path.Combine(My.Application.Info.DirectoryPath, File_Name)
            If Not IO.File.Exists(xFile) Then Return False
            Dim xDoc As XDocument = XDocument.Load(xFile)
            If xDoc.Root Is Nothing OrElse xDoc.Root.Name.LocalName <> Root Then Return False
            Dim xSection As XElement = xDoc.Root.Element(Section)
            If xSection Is Nothing Then Return False
            Dim xItems As List(Of XElement) = xSection.Elements.ToList
            For I As Integer = 0 To ObjectSt.Length - 1
                Dim xItem As XElement = Nothing
                If ObjectSt(I).Name <> Nothing Then
                    xItem = xSection.Element(ObjectSt(I).Name)
                ElseIf I < xItems.Count Then
                    xItem = xItems(I)
                End If
                If xItem IsNot Nothing Then ObjectSt(I).Value = xItem.Value
            Next
            Return True
        Catch ex As Exception
            E_Error.Error_Box(ex, Nothing, True)
            Return False
        End Try
    End Function
End Module
