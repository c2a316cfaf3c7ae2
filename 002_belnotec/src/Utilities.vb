''' <summary>
''' Column, table and tooltip names used by the budget item grid, the filters and the report.
''' </summary>
Public Module Utilities
    ''' <summary>
    ''' Go by each value, not by the constant's name, because many of them differ:
    ''' COLNAME_SERVICEDATE holds "InstalmentFrequency", COLNAME_CONTROL_ID holds "Category", and
    ''' COLNAME_CATEGORY_ID holds "ID".
    ''' </summary>
    Public Const COLNAME_TRANSACTION_NAME As String = "ShortDescription"
    Public Const COLNAME_ANNUAL As String = "Recurs"
    Public Const COLNAME_ACTIVITYCODE As String = "Active"
    Public Const COLNAME_INITIAL_COST As String = "InstalmentAmount"
    Public Const COLNAME_SERVICEDATE As String = "InstalmentFrequency"
    Public Const COLNAME_COST_VARIANCE As String = "Variance"
    Public Const COLNAME_CATEGORY_ID As String = "ID"
    Public Const COLNAME_CONTROL_ID As String = "Category"
    Public Const COLNAME_COMPANY_NAME As String = "usrName"
    Public Const COLHEADER_ACTUALCOST As String = "Target"
    Public Const TBLNAME_CONTROL As String = "Control"
    ''' <summary>
    ''' Unlike the bare column names above, this value is a table name and a field name joined by a
    ''' dot.
    ''' </summary>
    Public Const TBLFIELD_PERIOD_TYPE_NAME As String = "PeriodType.DESCR"
    Public Const Comma As String = ","
    Public Const SPACE As String = " "
    ''' <summary>
    ''' These tips are fixed English text, so they do not come back empty the way
    ''' StringResources.LookupString does for every id.
    ''' </summary>
    Public Const dataentrytip_transactionname As String = "The name of the budget item"
    Public Const dataentrytip_annual As String = "Tick when the item recurs"
    Public Const dataentrytip_active As String = "Tick to include the item in the totals"
    Public Const dataentrytip_initialcost As String = "The amount due at each instalment"
    Public Const dataentrytip_totalcurrentvalue As String = "The amount to set aside each pay period"
    Public Const dataentrytip_paymentmethod As String = "Notes on the item"
    ''' <summary>
    ''' The value describes the unit of the instalment frequency, not a category.
    ''' </summary>
    Public Const dataentrytip_category As String = "The unit of the instalment frequency"
    ''' <summary>
    ''' The value describes the number of units between instalments.
    ''' </summary>
    Public Const dataentrytip_todostartfinish As String = "The number of units between instalments"
    Public Const dataentrytip_duedate As String = "The date of the last instalment"
End Module
