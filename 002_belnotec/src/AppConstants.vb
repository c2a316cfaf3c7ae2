Public NotInheritable Class AppConstants
    Public Shared DefaultText As String = String.Empty
    ''' <summary>
    ''' This is resolved once per process, when the class is first used.
    ''' </summary>
    Public Shared FallbackText As String = StringResources.LookupString(-1892271675)
    Private Shared m_LastText As String = String.Empty
End Class
