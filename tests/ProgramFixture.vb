Imports System.IO
Imports belnotec.BudgetSwift.Startup

' Forms are created one test at a time: Mono's Windows Forms fails when two threads make windows at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Builds a fresh database from the shipped schema in a temporary folder, and the program's main
''' form with its connection pointed at that database.
''' </summary>
Public Module ProgramFixture

    Public Function NewDatabase() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "budget-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "BUDGETSWIFT_DATA.vdb4")
        Dim connection As New VistaDB.Provider.VistaDBConnection With {.ConnectionString = "Data Source=" & file}
        connection.Open()
        Dim schema As New VistaDB.Provider.VistaDBCommand(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data", "schema.sql")), connection)
        schema.ExecuteNonQuery()
        connection.Close()
        Return file
    End Function

    Public Function NewMainForm() As BudgetSwift
        Dim form As New BudgetSwift()
        form.DbConnection.ConnectionString = "Data Source=" & NewDatabase()
        Return form
    End Function

    ' Runs the action while a timer closes each message box it shows; returns how many it closed.
    Public Function Answered(ByVal action As Action) As Integer
        Dim closed As Integer = 0
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                           box.Close()
                                           closed += 1
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return closed
    End Function

    ''' <summary>Runs a statement or query on the form's database and returns the first value.</summary>
    Public Function Scalar(ByVal form As BudgetSwift, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim command As New VistaDB.Provider.VistaDBCommand(sql, form.DbConnection)
        For i As Integer = 0 To values.Length - 1
            command.Parameters.Add(New VistaDB.Provider.VistaDBParameter("@p" & i, values(i)))
        Next
        If form.DbConnection.State <> ConnectionState.Open Then form.DbConnection.Open()
        Return command.ExecuteScalar()
    End Function

End Module
