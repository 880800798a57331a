' Stand-in for ESH.HardLock: the hardware lock, which is absent here.
Namespace ESH.HardLock
    Public Class E_Lock
    End Class
End Namespace
