Public Class CalendarCell
    Inherits DataGridViewTextBoxCell

    Public Sub New()
        Style.Format = "M/dd/yyyy"
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, _
            ByVal dataGridViewCellStyle As DataGridViewCellStyle)

        ' Set the value of the editing control to the current cell value. Mono's text box cell would
        ' put its own text box in as the grid's editing control (Mono's grid sets up the picker).
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The grid builds its editing control from EditType, so this cast holds only while
        ' EditType returns CalendarEditingControl.
        Dim ctl As CalendarEditingControl = CType(DataGridView.EditingControl, CalendarEditingControl)
        ctl.Value = CType(Me.Value, Date)

    End Sub

    Public Overrides ReadOnly Property EditType() As Type
        Get
            ' Return the type of the editing contol that CalendarCell uses.
            Return GetType(CalendarEditingControl)
        End Get
    End Property


    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' Return the type of the value that CalendarCell contains.

            Return GetType(System.DateTime)
        End Get
    End Property

    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' New rows start at the current date and time; the time part is kept but hidden by the
            ' cell format.
            Return System.DateTime.Now
        End Get
    End Property


End Class
