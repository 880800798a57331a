''' <summary>The opening and closing vouchers of the period (HS_Setting Sanad_Start, Sanad_End) the trial balance reads.</summary>
Module Mdls_Taraz
    Public Sanad_Eftetahi As String
    Public Sanad_Ekhtetamie As String
End Module
