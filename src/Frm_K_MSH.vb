''' <summary>
''' The treasury's cheque lists (issued and received cheques): the record list of Frm_MSH with the
''' caller's search condition.
''' </summary>
Public Class Frm_K_MSH
    Inherits Frm_MSH
    Public Sub New(ByVal cNoe_Form As Z_SH.Ze_Noe_Main, Optional ByVal Find_SQL As String = "")
        MyBase.New(cNoe_Form, False, Nothing, Find_SQL)
    End Sub
End Class
