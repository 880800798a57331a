' Stand-in for ESH.Public's input-language switch (Mdl_Chang_Lang) and its language kinds.
Imports System.Globalization

Namespace ESH.Public
    Public Enum Zen_Noe_Lang
        z_Farsi = 0
        z_English = 1
    End Enum

    Public Module Lang
        ' Switches the keyboard input to the first installed input language of that culture; with
        ' none installed the input language stays as it is. Returns whether it switched.
        Public Function Mdl_Chang_Lang(ByVal Noe As Zen_Noe_Lang) As Boolean
            Dim xLang As String = If(Noe = Zen_Noe_Lang.z_English, "en", "fa")
            Try
                For Each xInput As InputLanguage In InputLanguage.InstalledInputLanguages
                    If xInput.Culture.TwoLetterISOLanguageName = xLang Then
                        InputLanguage.CurrentInputLanguage = xInput
                        Return True
                    End If
                Next
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Module
End Namespace
