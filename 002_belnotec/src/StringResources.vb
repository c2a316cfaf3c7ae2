' The program's string table is hidden and is not part of this source: every lookup returns an empty string.
Friend Module StringResources

    Public Function LookupString(ByVal id As Integer) As String
        Return String.Empty
    End Function

End Module
