' Loads the backup settings from the first row of the Setting table into the shared ESH_Back
' object and the ESH_Public.IS_Wait flag. The stored backup password is decrypted with the
' Encript_Back key from MdlsLock. Returns True once the values are copied, otherwise the Boolean
' default False.
Imports System.Data.SqlClient
Imports ESH.Public


Imports ESH.Error
Imports ESH.Data

Module MdlsBackUP
    Public Function MDL_Back_UP_Setting() As Boolean
        Dim DS As New DataSet
        Dim MdlRec As Integer, Msg As String

        ' Both early exits return False: a failed open, or a Setting table with no rows.
        If ESH_SData.Open_Data(Frm_ST_Load, DS, "Select * from Setting ") = False Then Exit Function
        With DS.Tables("DB")
            If .Rows.Count = 0 Then Exit Function

            ' MdlRec is never assigned, so it stays 0 and only the first row is read.
            ESH_Back.Back_UP_Dir = .Rows(MdlRec).Item("Back_Dir").ToString()
            ESH_Back.Back_UP_Auto = .Rows(MdlRec).Item("Back_Auto")
            ESH_Back.Back_UP_Sub = .Rows(MdlRec).Item("Back_Sub")
            ESH_Back.Back_Client = .Rows(MdlRec).Item("Back_Client")
            ESH_Back.Back_UP_Enc = .Rows(MdlRec).Item("Back_Enc")
            ESH_Back.Back_UP_Pass = ESH_Public.Mdl_DecryptStr(.Rows(MdlRec).Item("Back_Pass").ToString(), Encript_Back)
            ESH_Public.IS_Wait = .Rows(MdlRec).Item("IS_Wait")

        End With
        Return True
    End Function
End Module
