#Region " Imports "

Imports Pabo.Calendar

#End Region

Partial Public Class BudgetCalendar

  Dim prevMonth As DateTime = Now

#Region "Methods"
  
	Public Sub New()
		MyBase.New()
		InitializeComponent()
    
    ' Initialize the calendar
		mcEZ.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom

    btnPrint.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
    btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

    ' Setup some Events
    AddHandler mcEZ.MonthChanged, AddressOf mcMonthChanged
    AddHandler btnCancel.Click, AddressOf BtnCancelClick
    AddHandler Load, AddressOf FMLoad
    AddHandler btnPrint.Click, AddressOf BtnPrintClick
    AddHandler btnHelp.Click, AddressOf BtnHelpClick

  End Sub
  ''' <summary>
  ''' Handle the Form Load Event, Fill the Variables
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub FMLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ' Get today's date
    mcEZ.ActiveMonth.Month = Month(Now)
    mcEZ.ActiveMonth.Year = Year(Now)

    mcEZ.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom

    If (Me.m_Parent IsNot Nothing) Then
      LoadMonthDates()
    End If
  End Sub

  ''' <summary>
  ''' Handle the MonthChanged Event
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub mcMonthChanged(ByVal sender As System.Object, ByVal e As Pabo.Calendar.MonthChangedEventArgs)
    If (Me.m_Parent IsNot Nothing) Then
      LoadMonthDates()
    End If
  End Sub

  ''' <summary>
  ''' Updates the DateItem Array
  ''' </summary>
  ''' <param name="DateArr">Array to be searched</param>
  ''' <param name="dtRef">Reference Date (all months from this month going to past are checked)</param>
  ''' <remarks></remarks>
  Private Sub FillDatesWithBudgets(ByRef DateArr() As Pabo.Calendar.DateItem, ByVal dtRef As DateTime)
    ' Updates the Dates array from first day of Ref Var Month going backwards


    ' Get the last day of the current month
    Dim getLastDate As Integer = BudgetCalc.GetLastDayofMonth(dtRef)
    ' Loop Thru the Budgets
    For Each rwView As DataRowView In m_Parent.pDsAll1.GetPeriodicTransactionTable().DefaultView
      Dim dtBudget As DateTime = New DateTime(Year(dtRef), Month(dtRef), getLastDate)
      Try
        Do
          dtBudget = CDate(BudgetCalc.GetLastMileStone(New VistaDB.VistaDBTypes.VistaDBDateTime(CDate(rwView("LastDueDate"))), CType(rwView("DateInc"), Integer), _
                                                 dtBudget, Convert.ToInt16(rwView("MonthStart"))).Value)

          ' Since we could have 30 year long budgets to display there's no point 
          'in checking if they are any that goes back that many years.
          If Month(dtBudget) = Month(dtRef) And Year(dtBudget) = Year(dtRef) Then
            ' In VB arrays are (usually) 0 based, so I take one day of the milestone.
            Dim DayNumber As Integer = Microsoft.VisualBasic.Day(dtBudget) - 1
            If DateArr(DayNumber) Is Nothing Then
              DateArr(DayNumber) = New Pabo.Calendar.DateItem
            End If
            ' Append a newline char if needed
            If DateArr(DayNumber).Text <> String.Empty Then
              DateArr(DayNumber).Text &= vbLf
            End If

            ' Add the Actual Descr to the Calendar's Day
            DateArr(DayNumber).Text = DateArr(DayNumber).Text + rwView("Descr")
            ' Bold the Date on the Day
            DateArr(DayNumber).BoldedDate = True
            ' Change The Background Colour
            If (DateArr(DayNumber).BackColor1 <> Color.Aquamarine) Then
              DateArr(DayNumber).BackColor1 = Color.PaleTurquoise
            End If
          End If

          ' Make sure that the next milestone is correct
          dtBudget = DateAdd(Microsoft.VisualBasic.DateInterval.Day, -1, dtBudget)
        Loop While (Month(dtBudget) = Month(dtRef) And Year(dtBudget) = Year(dtRef))

      Catch ex As Exception
        ' This means that the LastDueDate is in the future
      End Try
    Next
  End Sub

  ''' <summary>
  ''' Clears the dates from the calendar control to reload it
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub ClearMonthDates()
    Dim lastd As Integer
    ' Get the last day of the current month
    Dim LastDate As Integer = BudgetCalc.GetLastDayofMonth(prevMonth)
    For lastd = 0 To LastDate - 1
      Me.mcEZ.RemoveDateInfo(New DateTime(Year(prevMonth), Month(prevMonth), lastd + 1))
    Next lastd
  End Sub

  ''' <summary>
  ''' Replaces the previous month's date items with the budgets due in the active month
  ''' </summary>
  Private Sub LoadMonthDates()
    ClearMonthDates()
    Dim dtRef As New DateTime(mcEZ.ActiveMonth.Year, mcEZ.ActiveMonth.Month, 1)
    Dim dates(BudgetCalc.GetLastDayofMonth(dtRef) - 1) As Pabo.Calendar.DateItem
    FillDatesWithBudgets(dates, dtRef)
    Dim items As New List(Of Pabo.Calendar.DateItem)
    For i As Integer = 0 To dates.Length - 1
      If dates(i) IsNot Nothing Then
        dates(i).Date = dtRef.AddDays(i)
        items.Add(dates(i))
      End If
    Next
    mcEZ.AddDateInfo(items.ToArray)
    prevMonth = dtRef
  End Sub

#End Region

#Region "Events"
  
	Private Sub BtnHelpClick(ByVal sender As Object, ByVal e As EventArgs)
		System.Windows.Forms.Help.ShowHelp(Me, "BudgetSwift.chm", HelpNavigator.Topic, "help/HowDoesTheBudgeTOOLWork.htm")
	End Sub
	
	Private Sub BtnPrintClick(ByVal sender As Object, ByVal e As EventArgs)
		Dim lastSize As Point = CType(Size,Point)
	  Size = New Point(830, 1200)
		mcEZ.Print()
    Size = CType(lastSize,Size)
  End Sub

  Public Sub BtnCancelClick(ByVal sender As Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub

  Public m_Parent As BudgetSwift.Startup.BudgetSwift
#End Region

End Class
