' Stand-in for ESH.HardLock.E_Lock: the hardware lock (the licence check). No lock is attached here, so
' every check is refused, no trial is granted and no key, serial or date is read.
Namespace ESH.HardLock
    Public Class E_Lock
        Public Enum xNoe_Software
            Sarresid = 1
        End Enum
        Private ReadOnly E_Error As ESH.Error.ESH_Error
        Private ReadOnly ESH_Public As ESH.Public.Poblic
        Private Shared ReadOnly xRnd As New Random

        Public Sub New(ByVal cError As ESH.Error.ESH_Error, ByVal cPublic As ESH.Public.Poblic)
            E_Error = cError
            ESH_Public = cPublic
        End Sub

        ' A random whole number from Min to Max.
        Public Function Get_Random(ByVal Min As Long, ByVal Max As Long) As Long
            Return Min + CLng(Math.Floor(xRnd.NextDouble() * (Max - Min + 1)))
        End Function

        ' Looks for the lock of the software: none is found, so the check fails and there is no trial.
        ' The refusal goes to the error log and the console; no box waits for an answer, so a start
        ' without the lock ends by itself.
        Public Function Check_Lock(ByVal Noe_Software As xNoe_Software, ByVal Date_Update As String, ByRef IS_Terial As Boolean, Optional ByVal UIS As String = "") As Boolean
            IS_Terial = False
            Const Message As String = "قفل سخت افزاري نرم افزار يافت نشد (hardware lock not found)"
            Console.Error.WriteLine(Message)
            E_Error.Error_Box(New InvalidOperationException(Message), Nothing, False, "E_Lock.Check_Lock " & Noe_Software.ToString)
            Return False
        End Function

        ' The serial of the attached lock: there is none.
        Public Function GetSerial(ByVal UIS As String) As String
            Return ""
        End Function

        ' The date kept in the lock: there is no lock to read it from.
        Public Function Lock_Date() As String
            Return ""
        End Function

        ' Releases the lock: nothing is held.
        Public Sub Logout()
        End Sub

        ' Turns the lock into a branch lock: there is no lock to turn.
        Public Sub Convert_To_Shobe()
        End Sub
    End Class
End Namespace
