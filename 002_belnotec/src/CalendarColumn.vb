''' <summary>
''' A grid column whose cells are belnotec.CalendarCell.
''' </summary>
Public NotInheritable Class CalendarColumn
    Inherits DataGridViewColumn
    Public Sub New()
        MyBase.New(New belnotec.CalendarCell())
    End Sub

    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)
            ' Ensure that the cell used for the template is a CalendarCell.
            If Not value Is Nothing AndAlso Not GetType(belnotec.CalendarCell).IsAssignableFrom(value.[GetType]()) Then
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property
End Class
''' <summary>
''' The picker that the grid hosts while a calendar cell is being edited. The grid reads and formats
''' the edited value through IDataGridViewEditingControl.
''' </summary>
Friend NotInheritable Class CalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl
    Private dataGridViewControl As DataGridView
    Private valueIsChanged As Boolean = False
    Private rowIndexNum As Integer

    Public Sub New()
        ' The short format matches the ToShortDateString value returned to the grid, so the text
        ' shown while editing matches what is committed.
        Me.Format = DateTimePickerFormat.Short
    End Sub

    Property EditingControlFormattedValue() As [Object] Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Me.Value.ToShortDateString()
        End Get
        Set(ByVal value As [Object])
            ' Values that are not strings are ignored. A string that does not parse as a date in
            ' the current culture makes DateTime.Parse throw.
            If TypeOf value Is [String] Then
                Me.Value = DateTime.Parse(CStr(value))
            End If
        End Set
    End Property

    Function GetEditingControlFormattedValue(ByVal context As DataGridViewDataErrorContexts) As [Object] Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Value.ToShortDateString()
    End Function

    Sub ApplyCellStyleToEditingControl(ByVal dataGridViewCellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
    End Sub

    Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return rowIndexNum
        End Get
        Set(ByVal value As Integer)
            rowIndexNum = value
        End Set
    End Property

    ''' <summary>
    ''' Masking with KeyCode drops Shift, Ctrl and Alt, so Shift+Left also matches. Any other key
    ''' returns False, which leaves it for the grid to process.
    ''' </summary>
    Function EditingControlWantsInputKey(ByVal key As Keys, ByVal dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            Case Keys.Right, Keys.Left, Keys.Down, Keys.Up, Keys.Home, Keys.[End], _
             Keys.PageDown, Keys.PageUp
                Return True
            Case Else
                Return False
        End Select
    End Function

    Sub PrepareEditingControlForEdit(ByVal selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' No preparation needs to be done.
    End Sub

    ReadOnly Property RepositionEditingControlOnValueChange() As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Property EditingControlDataGridView() As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            dataGridViewControl = value
        End Set
    End Property

    Property EditingControlValueChanged() As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            valueIsChanged = value
        End Set
    End Property

    Private ReadOnly Property EditingPanelCursor() As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    ''' <summary>
    ''' A drop-down choice counts as an edit when the calendar closes. Marking the cell dirty
    ''' lets the grid commit the new date.
    ''' </summary>
    Protected Overrides Sub OnCloseUp(ByVal eventargs As EventArgs)
        valueIsChanged = True
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnCloseUp(eventargs)
    End Sub

    ''' <summary>
    ''' A date stepped with a key that the picker claims is an edit too, with no drop-down to close.
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
        ' The cell's own date is set by InitializeEditingControl before the picker has the focus.
        If Me.Focused Then
            valueIsChanged = True
            Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        End If
        MyBase.OnValueChanged(eventargs)
    End Sub
End Class
