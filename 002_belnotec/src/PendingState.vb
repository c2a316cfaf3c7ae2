''' <summary>
''' Keeps a name and an object value in private fields.
''' </summary>
Public NotInheritable Class PendingState
    Private m_Name As String
    Private m_Value As Object
End Class
