' Holds the shared encryption keys and licence-lock state, and wraps one E_Lock instance.
' Mdl_LockLoad must run before the other wrappers, because it creates ESH_Lock. It then randomizes
' ID_SYS_TMP, converts the lock when the stored UIS5 value is longer than five characters, and
' runs the lock check. If that check fails, the process ends. Otherwise it caches the serial in
' H_Serial.
Imports System.DateTime
Imports System.Data.SqlClient

Imports ESH.HardLock
Imports ESH.Data
Imports ESH.Error

Module MdlsLock
    Public Encript_Pass As String = "()*)&56236127E!"
    Public Encript_Level As String = "LVL$#@!Y"
    Public Encript_Back As String = "^&GHNJ@#$%@$%"
    Public ESH_Lock As E_Lock
    Public IS_Terial As Boolean
    Public H_Serial As String

    Public ID_SYS As Int64 = 0
    Public ID_SYS_TMP As Int64 = 110

    Public Function Mdl_LockLoad(Meform As Form) As Boolean
        ESH_Lock = New E_Lock(E_Error, ESH_Public)
        Randomize()
        ID_SYS_TMP = ESH_Lock.Get_Random(13601017, 99889988)
        If debug_Mode Then
            MsgBox("Main:CheckLock")
        End If
        Dim UIS5 As String = ESH_SData.Find_Data(Meform, "Select UIS5 From Setting Where Code_Set = 1")
        ' Len of Nothing is 0, so a missing UIS5 value skips the conversion.
        If Len(UIS5) > 5 Then
            ESH_Lock.Convert_To_Shobe()
        End If

        ' End terminates the whole application at once, with no further cleanup code run here.
        If Not ESH_Lock.Check_Lock(E_Lock.xNoe_Software.Sarresid, Mdls_Update.Date_Update, IS_Terial, UIS5) Then
            End
        End If
        H_Serial = ESH_Lock_GetSerial()
        Return True
    End Function
    Public Sub ESH_Lock_Logout()
        ESH_Lock.Logout()
    End Sub
    Public Function ESH_Lock_GetSerial() As String
        ' Queries the UIS6 column, although the variable is named UIS5.
        Dim UIS5 As String = ESH_SData.Find_Data(Frm_ST_Load, "Select UIS6 From Setting Where Code_Set = 1")
        Return ESH_Lock.GetSerial(UIS5)
    End Function
    Public Function ESH_Lock_Lock_Date() As String
        Return ESH_Lock.Lock_Date()
    End Function

End Module
