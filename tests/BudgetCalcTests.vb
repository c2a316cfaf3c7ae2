Imports System.Globalization
Imports System.Threading

' Fortnightly pay (PayPeriod 2 weeks) from Friday 2 Jan 2026: pay dates fall on 19 Dec, 2, 16 and
' 30 Jan, 13 and 27 Feb. Expected values below are worked out by hand from those dates.
Public Class BudgetCalcTests

    Private Shared ReadOnly PayMilestone As Date = #1/2/2026#

    Private Shared Function SinglePayment(ByVal last As Date, ByVal ptype As Integer, ByVal freq As Integer, ByVal amount As Decimal, ByVal active As Boolean, ByVal recurs As Boolean, ByVal today As Date) As Decimal
        Return BudgetCalc.GetSinglePaymenttest(New VistaDBDateTime(last), New VistaDBInt32(ptype), New VistaDBDecimal(amount), New VistaDBInt32(freq), New VistaDBBoolean(active), New VistaDBDecimal(0), New VistaDBInt32(2), New VistaDBDateTime(PayMilestone), New VistaDBBoolean(recurs), New VistaDBDateTime(today)).Value
    End Function

    Private Shared Function AmountToDate(ByVal last As Date, ByVal ptype As Integer, ByVal freq As Integer, ByVal amount As Decimal, ByVal active As Boolean, ByVal recurs As Boolean, ByVal today As Date) As Decimal
        Return BudgetCalc.GetBudgetAmountToDatetest(New VistaDBDateTime(last), New VistaDBInt32(ptype), New VistaDBDecimal(amount), New VistaDBInt32(freq), New VistaDBBoolean(active), New VistaDBDecimal(0), New VistaDBInt32(2), New VistaDBDateTime(PayMilestone), recurs, today).Value
    End Function

    ' 300 due monthly from 1 Jan; pay dates 2, 16 and 30 Jan fall before the next instalment (1 Feb).
    <Fact> Public Sub SinglePaymentSpreadsInstalmentOverPayDates()
        Assert.Equal(100D, SinglePayment(#1/1/2026#, 2, 1, 300D, True, True, #1/20/2026#))
    End Sub

    ' By 20 Jan two of those pay dates (2 and 16 Jan) have passed.
    <Fact> Public Sub AmountToDateCountsPassedPayDates()
        Assert.Equal(200D, AmountToDate(#1/1/2026#, 2, 1, 300D, True, True, #1/20/2026#))
    End Sub

    <Fact> Public Sub IsCurrentUntilOnePeriodAfterLastInstalment()
        Assert.True(BudgetCalc.isCurrent(New VistaDBDateTime(#3/1/2026#), 3, #5/31/2026#, 2, False))
        Assert.False(BudgetCalc.isCurrent(New VistaDBDateTime(#3/1/2026#), 3, #6/1/2026#, 2, False))
        Assert.True(BudgetCalc.isCurrent(New VistaDBDateTime(#3/1/2026#), 3, #6/1/2026#, 2, True))
    End Sub

    ' 7-day grid through 1 Jan: 8 and 15 Jan; 15 Jan is the latest not after 20 Jan.
    <Fact> Public Sub LastMileStoneIsLatestGridDateNotAfterToday()
        Assert.Equal(#1/15/2026#, BudgetCalc.GetLastMileStonetest(New VistaDBDateTime(#1/1/2026#), 7, #1/20/2026#, 4).Value)
    End Sub

    <Fact> Public Sub NextMileStoneAddsOneFrequency()
        Assert.Equal(#1/15/2026#, BudgetCalc.GetNextMileStonetest(New VistaDBDateTime(#1/1/2026#), 14, 4).Value)
        Assert.Equal(#3/1/2026#, BudgetCalc.GetNextMileStone(New VistaDBDateTime(#1/1/2026#), 2, 2).Value)
    End Sub

    <Fact> Public Sub AgedPayMilestoneIsLatestPayDateNotAfterDate()
        Assert.Equal(#12/19/2025#, BudgetCalc.GetAgedPayMilestone(New VistaDBInt32(2), New VistaDBDateTime(#1/1/2026#), New VistaDBDateTime(PayMilestone)).Value)
    End Sub

    <Fact> Public Sub DateIsPayDateOnWholePayPeriods()
        Assert.True(BudgetCalc.dateIsPayDate(New VistaDBDateTime(#1/30/2026#), New VistaDBInt32(2), New VistaDBDateTime(PayMilestone)).Value)
        Assert.True(BudgetCalc.dateIsPayDate(New VistaDBDateTime(#12/19/2025#), New VistaDBInt32(2), New VistaDBDateTime(PayMilestone)).Value)
        Assert.False(BudgetCalc.dateIsPayDate(New VistaDBDateTime(#1/29/2026#), New VistaDBInt32(2), New VistaDBDateTime(PayMilestone)).Value)
    End Sub

    <Fact> Public Sub IntervalDateAddClampsToMonthEnd()
        Assert.Equal(#2/28/2026#, BudgetCalc.IntervalDateAdd(DateInterval.Month, 1, #1/31/2026#))
    End Sub

    ' April has 30 days and February 2026 has 28, whatever the culture parses first.
    <Fact> Public Sub LastDayOfMonthInAnyCulture()
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            For Each name As String In New String() {"en-US", "en-GB"}
                Thread.CurrentThread.CurrentCulture = New CultureInfo(name)
                Assert.Equal(30, BudgetCalc.GetLastDayofMonth(#4/15/2026#))
                Assert.Equal(28, BudgetCalc.GetLastDayofMonth(#2/10/2026#))
            Next
        Finally
            Thread.CurrentThread.CurrentCulture = saved
        End Try
    End Sub

    <Fact> Public Sub DateOnlyDropsTimeOfDay()
        Assert.Equal(#1/20/2026#, BudgetCalc.DateOnly(New VistaDBDateTime(#1/20/2026 3:45:00 PM#)).Value)
    End Sub

    <Fact> Public Sub IntervalConvertMapsCodes()
        Assert.Equal(DateInterval.Day, Interval.Convert(4))
        Assert.Equal(DateInterval.Month, Interval.Convert(2))
        Assert.Equal(DateInterval.Year, Interval.Convert(1))
        Assert.Equal(2, Interval.Convert(DateInterval.Month))
        Assert.Equal(DateInterval.Day, Interval.Convert(New VistaDBInt32(4)))
    End Sub

    <Fact> Public Sub InactiveItemGivesZero()
        Assert.Equal(0D, SinglePayment(#1/1/2026#, 2, 1, 300D, False, True, #1/20/2026#))
        Assert.Equal(0D, AmountToDate(#1/1/2026#, 2, 1, 300D, False, True, #1/20/2026#))
    End Sub

    ' On 16 Feb a one-off item due 1 Jan monthly is past its period. A recurring one moved on to
    ' 1 Feb: pay dates 13 and 27 Feb before 1 Mar give 150 each, and 13 Feb has passed.
    <Fact> Public Sub OneOffPastItsPeriodGivesZeroRecurringStaysCurrent()
        Assert.Equal(0D, AmountToDate(#1/1/2026#, 2, 1, 300D, True, False, #2/16/2026#))
        Assert.Equal(150D, AmountToDate(#1/1/2026#, 2, 1, 300D, True, True, #2/16/2026#))
    End Sub

    ' Two weeks' pay covers two weekly instalments of 50.
    <Fact> Public Sub DayItemDueMoreOftenThanPayIsScaled()
        Assert.Equal(100D, SinglePayment(#1/1/2026#, 4, 7, 50D, True, True, #1/20/2026#))
    End Sub

    ' Due on a pay date (2 Jan): that pay date is not counted, leaving 16 and 30 Jan before 2 Feb.
    <Fact> Public Sub PayDateOnInstalmentDayIsNotCounted()
        Assert.Equal(150D, SinglePayment(#1/2/2026#, 2, 1, 300D, True, True, #1/20/2026#))
    End Sub

    ' From 20 Mar back two months to 20 Jan, then forward two calendar months overshoots 10 Mar.
    <Fact> Public Sub MonthStepThatOvershootsIsPulledBack()
        Assert.Equal(#2/20/2026#, BudgetCalc.GetLastMileStonetest(New VistaDBDateTime(#3/20/2026#), 1, #3/10/2026#, 2).Value)
    End Sub

End Class
