''' <summary>
''' Works out how much a budget item needs per pay period and how much should have built up by a
''' given date. It does this by lining up an instalment schedule (a start date stepped by a
''' frequency in days, months or years) with a pay schedule stepped in 7-day multiples from a pay
''' milestone. The Get* entry points pass Now() and the *test variants take an explicit date, but
''' all of them reach SinglePayment or SingleBudgetAmountToDate. SingleBudgetAmountToDate takes the
''' per-period amount from SinglePayment and multiplies it by the pay dates counted up to the given
''' date. Both paths share isCurrent, the milestone helpers, dateIsPayDate and InstalmentCount,
''' while Interval maps stored period codes onto DateInterval values.
''' </summary>
Public Class BudgetCalc
    ''' <summary>
    ''' Uses Now(), so the result includes the current time of day and changes from one call to the
    ''' next.
    ''' </summary>
    Public Shared Function GetBudgetAmountToDate(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal AmountRequired As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As VistaDB.VistaDBTypes.VistaDBBoolean) As VistaDB.VistaDBTypes.VistaDBDecimal
        Return SingleBudgetAmountToDate(LastInstalmentDate, InstalmentPeriodType, InstalmentAmount, InstalmentFrequency, Active, AmountRequired, PayPeriod, PayMilestone, recurs, Now())
    End Function
    ''' <summary>
    ''' Same calculation with a caller-supplied date; recurs arrives as a plain Boolean and is
    ''' wrapped before being passed on.
    ''' </summary>
    Public Shared Function GetBudgetAmountToDatetest(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal AmountRequired As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As Boolean, ByVal todaydate As Date) As VistaDB.VistaDBTypes.VistaDBDecimal
        Return SingleBudgetAmountToDate(LastInstalmentDate, InstalmentPeriodType, InstalmentAmount, InstalmentFrequency, Active, AmountRequired, PayPeriod, PayMilestone, New VistaDB.VistaDBTypes.VistaDBBoolean(recurs), todaydate)
    End Function
    ''' <summary>
    ''' Returns zero for an inactive item or when any schedule field is null. Otherwise it returns
    ''' the per-pay-period amount multiplied by the number of pay dates after the current instalment
    ''' milestone, up to and including todaydate.
    ''' </summary>
    Private Shared Function SingleBudgetAmountToDate(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal AmountRequired As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal todaydate As Date) As VistaDB.VistaDBTypes.VistaDBDecimal
        If Active.Value = False Then
            Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
        End If
        If Not LastInstalmentDate.IsNull And Not InstalmentAmount.IsNull And Not InstalmentFrequency.IsNull And Active.Value = True And Not InstalmentPeriodType.IsNull Then
            ' Moves the pay grid origin back to the latest pay date not after the supplied
            ' instalment date, so SinglePayment and InstalmentCount work from a nearby grid point.
            PayMilestone = GetAgedPayMilestone(PayPeriod, LastInstalmentDate, PayMilestone)
            Dim iCount As Integer
            ' Computed before the currency check, so this value is discarded when the item has
            ' lapsed.
            Dim singleinstalmentamount As VistaDB.VistaDBTypes.VistaDBDecimal = GetSinglePaymenttest(LastInstalmentDate, InstalmentPeriodType, InstalmentAmount, InstalmentFrequency, Active, AmountRequired, PayPeriod, PayMilestone, recurs, New VistaDB.VistaDBTypes.VistaDBDateTime(todaydate))
            ' A non-recurring item whose single frequency span has passed contributes nothing.
            If Not isCurrent(LastInstalmentDate, InstalmentFrequency.Value, todaydate, InstalmentPeriodType.Value, recurs.Value) Then
                Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
            End If
            ' Replaces the stored instalment date with the latest step of its schedule that is not
            ' after todaydate.
            LastInstalmentDate = GetLastMileStone(LastInstalmentDate, InstalmentFrequency.Value, todaydate, InstalmentPeriodType.Value)
            ' InstalmentCount includes a pay date that falls on its start date, so a milestone
            ' sitting exactly on a pay date is pushed one day later to leave that pay date out.
            If dateIsPayDate(LastInstalmentDate, PayPeriod, PayMilestone).Value Then
                LastInstalmentDate = New VistaDB.VistaDBTypes.VistaDBDateTime(DateAdd(DateInterval.Day, 1, LastInstalmentDate.Value))
            End If
            ' Example with a 14-day period and pay dates on 1, 15 and 29 March: the milestone is 1
            ' March, which is shifted to 2 March, and today is 5 April. The first pay date is then
            ' 15 March and the last is 29 March, giving 14 / 14 + 1 = 2 pay dates.
            iCount = InstalmentCount(PayPeriod, PayMilestone, LastInstalmentDate, New VistaDB.VistaDBTypes.VistaDBDateTime(todaydate))
            ' Math.Round on a Decimal rounds halves to even; continuing the example, 300 per
            ' period times 2 gives 600.
            Dim amount As VistaDB.VistaDBTypes.VistaDBDecimal = New VistaDB.VistaDBTypes.VistaDBDecimal(Math.Round(singleinstalmentamount.Value * iCount, 2))
            ' InstalmentCount can come out at zero or below when no pay date falls in range, so
            ' the product is floored at zero.
            If amount.Value < 0 Then
                amount = New VistaDB.VistaDBTypes.VistaDBDecimal(0)
            End If
            Return amount
        End If
        Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
    End Function

    ''' <summary>
    ''' Uses Now() as the reference date; GetSinglePaymenttest is the same with an explicit date.
    ''' </summary>
    Public Shared Function GetSinglePayment(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal Amount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As VistaDB.VistaDBTypes.VistaDBBoolean) As VistaDB.VistaDBTypes.VistaDBDecimal
        Return SinglePayment(LastInstalmentDate, InstalmentPeriodType, InstalmentAmount, InstalmentFrequency, Active, Amount, PayPeriod, PayMilestone, recurs, Now())
    End Function
    Public Shared Function GetSinglePaymenttest(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal Amount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal todaydate As VistaDB.VistaDBTypes.VistaDBDateTime) As VistaDB.VistaDBTypes.VistaDBDecimal
        Return SinglePayment(LastInstalmentDate, InstalmentPeriodType, InstalmentAmount, InstalmentFrequency, Active, Amount, PayPeriod, PayMilestone, recurs, todaydate.Value)
    End Function
    ''' <summary>
    ''' The checks run in order: an inactive item, then the day-based short path, then the null
    ''' checks. The day-based path reads InstalmentPeriodType, InstalmentFrequency and PayPeriod
    ''' before any null check.
    ''' </summary>
    Private Shared Function SinglePayment(ByVal LastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentPeriodType As VistaDB.VistaDBTypes.VistaDBInt32, ByVal InstalmentAmount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal InstalmentFrequency As VistaDB.VistaDBTypes.VistaDBInt32, ByVal Active As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal Amount As VistaDB.VistaDBTypes.VistaDBDecimal, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal recurs As VistaDB.VistaDBTypes.VistaDBBoolean, ByVal todaydate As Date) As VistaDB.VistaDBTypes.VistaDBDecimal
        'returns the amount required per pay period calculated on the sums equation.
        If Active.Value = False Then
            Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
        End If
        ' Day-based schedules that repeat more often than one pay period are scaled up to the pay
        ' period length instead of being spread over pay dates.
        If Interval.Convert(InstalmentPeriodType.Value) = DateInterval.Day And InstalmentFrequency.Value < PayPeriod.Value * 7 Then
            ' Example: a PayPeriod of 2 gives 14 days; with an instalment of 50 every 7 days, this
            ' is 14 / 7 * 50 = 100 per pay period.
            Return New VistaDB.VistaDBTypes.VistaDBDecimal(Math.Round((PayPeriod.Value * 7) / InstalmentFrequency.Value * InstalmentAmount.Value, 2))
        End If
        'return the supplied single payment per pay period amount where the single payment is equal to or greater than the number of days in the supplied pay period.

        If Not LastInstalmentDate.IsNull And Not InstalmentAmount.IsNull And Not InstalmentFrequency.IsNull And Active.Value = True And Not InstalmentPeriodType.IsNull Then
            If Active.Value And InstalmentAmount.Value > 0 And Interval.Convert(InstalmentPeriodType) = DateInterval.Day And InstalmentFrequency.Value <= PayPeriod.Value Then
                Return InstalmentAmount
            End If

            ' An item that is not recurring and whose frequency span ended before todaydate needs
            ' nothing per pay period.
            If Not isCurrent(LastInstalmentDate, InstalmentFrequency.Value, todaydate, InstalmentPeriodType.Value, recurs.Value) Then
                Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
            End If
            ' Works from the latest step of the instalment schedule not after todaydate, then
            ' re-ages the pay grid origin relative to that step.
            LastInstalmentDate = GetLastMileStone(LastInstalmentDate, InstalmentFrequency.Value, todaydate, InstalmentPeriodType.Value)
            PayMilestone = GetAgedPayMilestone(PayPeriod, LastInstalmentDate, PayMilestone)
            ' Excludes a pay date that coincides with the milestone, matching the same step in
            ' SingleBudgetAmountToDate.
            If dateIsPayDate(LastInstalmentDate, PayPeriod, PayMilestone).Value Then
                LastInstalmentDate = New VistaDB.VistaDBTypes.VistaDBDateTime(DateAdd(DateInterval.Day, 1, LastInstalmentDate.Value))
            End If
            ' Counts pay dates from the possibly shifted milestone up to the next milestone, which
            ' is computed from the shifted date, so after a shift the end point is also one day
            ' later.
            Dim icount As Integer = InstalmentCount(PayPeriod, PayMilestone, LastInstalmentDate, GetNextMileStone(LastInstalmentDate, InstalmentFrequency.Value, InstalmentPeriodType.Value))
            Dim val As VistaDB.VistaDBTypes.VistaDBDecimal
            ' InstalmentCount returns zero when no pay date falls between the milestones, and
            ' Decimal division by zero throws, so the Catch turns that case into a zero amount.
            ' Example: 600 monthly over 2 pay dates gives 300.
            Try
                val = New VistaDB.VistaDBTypes.VistaDBDecimal(System.Math.Round(InstalmentAmount.Value / icount, 2))
            Catch
                Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
            End Try

            ' A negative count yields a negative share, which is floored at zero here.
            If val.Value < 0 Then
                val = New VistaDB.VistaDBTypes.VistaDBDecimal(0)
            End If
            Return val
        End If
        Return New VistaDB.VistaDBTypes.VistaDBDecimal(0)
    End Function

    Public Shared Function isCurrent(ByVal suppliedLastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal todaydate As Date, ByVal ptype As Integer, ByVal recurs As Boolean) As Boolean
        Return CalcIsCurrent(suppliedLastInstalmentDate, InstalmentFrequency, todaydate, ptype, recurs)
    End Function
    Private Shared Function CalcIsCurrent(ByVal suppliedLastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal todaydate As Date, ByVal ptype As Integer, ByVal recurs As Boolean) As Boolean
        ' A recurring item never lapses, whatever the dates are.
        If recurs Then Return True
        ' Example: last instalment 1 March with a monthly frequency of 1 is current up to 1 April.
        ' The comparison is strict, so on 1 April itself the item is no longer current.
        Dim currentupto As Date = IntervalDateAdd(Interval.Convert(ptype), InstalmentFrequency, suppliedLastInstalmentDate.Value)
        If Date.Compare(todaydate, currentupto) < 0 Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function IntervalDateAdd(ByVal InstalmentType As DateInterval, ByVal val As Integer, ByVal dt As Date) As Date
        Return DateAdd(InstalmentType, val, dt)
    End Function
    Public Shared Function GetLastDayofMonth(ByVal datetocheck As Date) As Integer
        ' One day before the first of the next month gives, for example, 30 for any date in April.
        Return Day(DateAdd(DateInterval.Day, -1, DateSerial(Year(DateAdd(DateInterval.Month, 1, datetocheck)), Month(DateAdd(DateInterval.Month, 1, datetocheck)), 1)))
    End Function
    ''' <summary>
    ''' Returns the latest date on the grid suppliedLastInstalmentDate + k * InstalmentFrequency
    ''' units that is not after todaydate; the same grid may lie ahead of or behind the supplied
    ''' date.
    ''' </summary>
    Public Shared Function GetLastMileStone(ByVal suppliedLastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal todaydate As Date, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        Return CalcLastMileStone(suppliedLastInstalmentDate, InstalmentFrequency, todaydate, ptype)
    End Function
    Public Shared Function GetLastMileStonetest(ByVal suppliedLastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal todaydate As Date, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        Return CalcLastMileStone(suppliedLastInstalmentDate, InstalmentFrequency, todaydate, ptype)
    End Function
    ''' <summary>
    ''' Example, monthly with frequency 1: supplied 10 January and today 25 March give a DateDiff of
    ''' 2, so i becomes 4. The start point is therefore 10 September of the prior year, and stepping
    ''' 6 months forward lands on 10 March.
    ''' </summary>
    Private Shared Function CalcLastMileStone(ByVal suppliedLastInstalmentDate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal todaydate As Date, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        'looks for the interval that most immediately precedes the supplied date.
        ' CType rounds to the nearest integer, with ties going to even, so 4.93 becomes 5 and 2.5
        ' becomes 2.
        Dim i As Integer = CType(DateDiff(Interval.Convert(ptype), suppliedLastInstalmentDate.Value, todaydate) / InstalmentFrequency, Integer)
        'subtract the amount from the last mile stone date that takes the date as close as possible and then in increments of the frequency towards previous to the supplied date
        Dim subtractiontodate As Date
        ' A ratio of 0 or 1 means today is near the supplied date, so stepping back two
        ' frequencies already gives a start point before today.
        If i >= 0 And i < 2 Then
            subtractiontodate = DateAdd(Interval.Convert(ptype), -(InstalmentFrequency * 2), suppliedLastInstalmentDate.Value)
        Else
            ' For larger or negative ratios the start point is moved back past today by the
            ' ratio's size plus two frequencies, so the forward walk below starts before
            ' todaydate.
            i = Math.Abs(i) + 2
            subtractiontodate = DateAdd(Interval.Convert(ptype), -(InstalmentFrequency * i), suppliedLastInstalmentDate.Value)
        End If
        ' A start point landing exactly on todaydate is itself the latest milestone.
        If Date.Compare(subtractiontodate, todaydate) = 0 Then
            Return New VistaDB.VistaDBTypes.VistaDBDateTime(todaydate)
        ElseIf Date.Compare(subtractiontodate, todaydate) < 0 Then
            ' DateDiff counts interval boundaries crossed, so for months this can exceed the
            ' number of whole frequency steps that fit before todaydate.
            Dim ipd As Integer = DateDiff(Interval.Convert(ptype), subtractiontodate, todaydate)
            If ipd >= InstalmentFrequency Then
                ' Truncation keeps only whole frequency steps.
                ipd = CType(Math.Truncate(ipd / InstalmentFrequency), Integer)
                Dim advanceadddate As VistaDB.VistaDBTypes.VistaDBDateTime = New VistaDB.VistaDBTypes.VistaDBDateTime(DateAdd(Interval.Convert(ptype), ipd * InstalmentFrequency, subtractiontodate))
                ' Example: a start point of 20 January and today of 10 March give 2 months, which
                ' overshoots to 20 March, so one frequency is taken back to reach 20 February.
                If advanceadddate.Value > todaydate Then advanceadddate = New VistaDB.VistaDBTypes.VistaDBDateTime(DateAdd(Interval.Convert(ptype), -InstalmentFrequency, advanceadddate.Value))
                Return advanceadddate
            Else
                ' When less than one frequency separates the start point from todaydate, no step
                ' is taken and the supplied date is returned unchanged.
                Return suppliedLastInstalmentDate
            End If
        End If
        Return suppliedLastInstalmentDate
    End Function
    Public Shared Function GetNextMileStone(ByVal lastinstalmentdate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        Return CalcNextMileStone(lastinstalmentdate, InstalmentFrequency, ptype)
    End Function

    Public Shared Function GetNextMileStonetest(ByVal lastinstalmentdate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        Return CalcNextMileStone(lastinstalmentdate, InstalmentFrequency, ptype)
    End Function
    ''' <summary>
    ''' The next milestone is exactly one frequency of the period type after the given date, with no
    ''' reference to today.
    ''' </summary>
    Private Shared Function CalcNextMileStone(ByVal lastinstalmentdate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal InstalmentFrequency As Integer, ByVal ptype As Integer) As VistaDB.VistaDBTypes.VistaDBDateTime
        Return New VistaDB.VistaDBTypes.VistaDBDateTime(IntervalDateAdd(Interval.Convert(ptype), InstalmentFrequency, lastinstalmentdate.Value))
    End Function
    Public Shared Function GetAgedPayMilestone(ByVal payperiod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal milestonedate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime) As VistaDB.VistaDBTypes.VistaDBDateTime
        ' The period type DateInterval.Day moves the pay milestone in PayPeriod * 7-day steps
        ' towards the latest pay date not after milestonedate.
        Return GetLastMileStonetest(PayMilestone, payperiod.Value * 7, milestonedate.Value, DateInterval.Day)
    End Function

    ''' <summary>
    ''' Returns the first pay date on or after milestonedate, whereas GetAgedPayMilestone returns
    ''' the last one on or before it.
    ''' </summary>
    Private Shared Function CalcAgedPayMilestone(ByVal payperiod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal milestonedate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime) As VistaDB.VistaDBTypes.VistaDBDateTime
        Dim localpaymilestone As VistaDB.VistaDBTypes.VistaDBDateTime
        localpaymilestone = GetLastMileStonetest(PayMilestone, payperiod.Value * 7, milestonedate.Value, DateInterval.Day)
        ' Example with a 14-day grid from 1 January: a milestonedate of 20 January finds 15
        ' January, which does not match, so this returns 29 January; a milestonedate of 15 January
        ' returns 15 January itself.
        If localpaymilestone.Value = milestonedate.Value Then
            Return localpaymilestone
        Else
            Return GetNextMileStonetest(localpaymilestone, payperiod.Value * 7, DateInterval.Day)
        End If
    End Function
    ''' <summary>
    ''' True when the day gap from milestonedate is a whole number of pay periods, in either
    ''' direction. For example, 28 days with a 14-day period gives 28 Mod 14 = 0.
    ''' </summary>
    Public Shared Function dateIsPayDate(ByVal datetocheck As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal milestonedate As VistaDB.VistaDBTypes.VistaDBDateTime) As VistaDB.VistaDBTypes.VistaDBBoolean
        Dim idiff As Integer = DateDiff(DateInterval.Day, milestonedate.Value, datetocheck.Value)
        ' Mod on a negative gap gives zero or a negative remainder, so dates before the milestone
        ' are matched as well. A PayPeriod of zero makes this an Integer Mod by zero, which
        ' throws.
        If idiff Mod (PayPeriod.Value * 7) = 0 Then
            Return New VistaDB.VistaDBTypes.VistaDBBoolean(True)
        Else
            Return New VistaDB.VistaDBTypes.VistaDBBoolean(False)
        End If
    End Function
    ''' <summary>
    ''' Counts pay dates from the first one on or after lastinstalmentdate to the last one on or
    ''' before nextinstalmentdate, both ends included, on the pay date grid through PayMilestone.
    ''' Example with a 14-day period: pay dates 42 days apart give
    ''' 42 / 14 + 1 = 4. When no pay date falls between the two dates, the count can come out as 0.
    ''' </summary>
    Private Shared Function InstalmentCount(ByVal PayPeriod As VistaDB.VistaDBTypes.VistaDBInt32, ByVal PayMilestone As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal lastinstalmentdate As VistaDB.VistaDBTypes.VistaDBDateTime, ByVal nextinstalmentdate As VistaDB.VistaDBTypes.VistaDBDateTime) As Integer
        Dim firstpaydate As VistaDB.VistaDBTypes.VistaDBDateTime
        Dim lastpaydate As VistaDB.VistaDBTypes.VistaDBDateTime
        Dim icount As Integer
        ' The start pay date is rounded forward, so a pay date before lastinstalmentdate is never
        ' counted.
        firstpaydate = CalcAgedPayMilestone(PayPeriod, lastinstalmentdate, PayMilestone)
        ' The end pay date is rounded back, so a pay date after nextinstalmentdate is never
        ' counted.
        lastpaydate = GetAgedPayMilestone(PayPeriod, nextinstalmentdate, PayMilestone)
        ' Both ends lie on the same 7-day-multiple grid, so the gap is normally a whole number of
        ' periods; assigning the Double quotient to an Integer rounds it.
        icount = DateDiff(DateInterval.Day, firstpaydate.Value, lastpaydate.Value) / (PayPeriod.Value * 7)
        ' Equal ends mean exactly one pay date. When the ends cross because no pay date lies
        ' between them, the gap is one period negative and the count becomes 0.
        If firstpaydate.Value = lastpaydate.Value Then
            icount = 1
        Else
            icount += 1
        End If
        Return icount
    End Function
    ''' <summary>
    ''' Strips the time of day by converting the date to text and parsing it back, so the result
    ''' depends on the current culture's date format.
    ''' </summary>
    Public Shared Function DateOnly(ByVal datim As VistaDB.VistaDBTypes.VistaDBDateTime) As VistaDB.VistaDBTypes.VistaDBDateTime
        Dim datetocreate As DateTime = datim.Value
        Dim tempString As String = datetocreate.ToString()
        ' Keeps the text before the first space, which in the default format is the date portion;
        ' this relies on a space being present in the formatted value.
        tempString = Mid(tempString, 1, InStr(tempString, " ") - 1)
        datetocreate = CType(tempString, DateTime)
        Return New VistaDB.VistaDBTypes.VistaDBDateTime(datetocreate)
    End Function
End Class
''' <summary>
''' Maps between the integer period codes held with budget items and DateInterval. Every overload
''' returns Day or Month for those codes, and the other codes are treated differently per overload.
''' </summary>
Public Class Interval
    ''' <summary>
    ''' The codes are DateInterval values: 4 (Day) is days, 2 (Month) is months, and every other
    ''' value maps to years.
    ''' </summary>
    Public Shared ReadOnly Property Convert(ByVal intervalcode As Integer) As DateInterval
        Get
            Select Case intervalcode
                Case DateInterval.Day
                    Return DateInterval.Day
                Case DateInterval.Month
                    Return DateInterval.Month
                ' Any unrecognised or zero code is treated as years, so a wrong code silently
                ' produces yearly stepping.
                Case Else
                    Return DateInterval.Year
            End Select
        End Get
    End Property
    ''' <summary>
    ''' Reverse mapping from a DateInterval to its stored integer code.
    ''' </summary>
    Public Shared ReadOnly Property Convert(ByVal intervalcode As DateInterval) As Integer
        Get
            Select Case intervalcode
                Case DateInterval.Day
                    Return DateInterval.Day
                Case DateInterval.Month
                    Return DateInterval.Month
            End Select
            ' Nothing for an Integer is 0, the same numeric value as DateInterval.Year, so every
            ' interval other than Day and Month maps to that code.
            Return Nothing
        End Get
    End Property
    Public Shared ReadOnly Property Convert(ByVal intervalcode As VistaDB.VistaDBTypes.VistaDBInt32) As DateInterval
        Get
            Select Case intervalcode.Value
                Case DateInterval.Day
                    Return DateInterval.Day
                Case DateInterval.Month
                    Return DateInterval.Month
                Case Else
                    Return DateInterval.Year
            End Select
        End Get
    End Property
End Class
