' Stand-in for System.Threading.Mutex's named form, which Mono keeps within one process, so the
' program's single-instance check (Threading.Mutex in Sub Main) could not see another copy. It
' holds a lock on a file named after the mutex instead; the lock goes with the process.
Imports System.IO

Namespace belnotec.Threading
    Public Class Mutex
        Private ReadOnly _lockFile As FileStream

        Public Sub New(ByVal initiallyOwned As Boolean, ByVal name As String, ByRef createdNew As Boolean)
            _lockFile = New FileStream(Path.Combine(Path.GetTempPath(), name & ".lock"), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
            Try
                _lockFile.Lock(0, 1)
                createdNew = True
            Catch ex As IOException
                createdNew = False
            End Try
        End Sub
    End Class
End Namespace
