<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These Public fields are shared state for the whole form. Every handler reads and writes the
    ''' same values, and they keep them between events until something reassigns them.
    ''' </summary>
    Public List As Integer
    Public Namec As Integer
    Public Itemc As Integer
    Public Removename As Integer
    Public Removeitem As Integer
    Public Insertname As Integer
    Public Insertitem As Integer
    Public Validityused As Integer
    Public removenamet As String
    Public insertnamet As String
    Public removeitemt As String
    Public insertitemt As String
    ''' <summary>
    ''' Integer arithmetic is overflow-checked by default. A count that goes past 2,147,483,647
    ''' throws OverflowException rather than wrapping to a negative value.
    ''' </summary>
    Public Counter As Integer
    Public SchMonths As Integer
    Public SchDays As Integer
    Public Title As String
    ''' <summary>
    ''' Until it is assigned, a Date field holds Date.MinValue. Any comparison made before then
    ''' treats every real date as later than this one.
    ''' </summary>
    Public Cutoff As Date
    Public Search As String
    Public Prcolour As String
    ''' <summary>
    ''' Decimal keeps base-10 fractions exact. For example, 0.1 + 0.2 here equals 0.3, which is not
    ''' true for Double, so equality checks on totals behave as written.
    ''' </summary>
    Public Totalcount As Decimal
    ''' <summary>
    ''' Fromdate and Todate both start at Date.MinValue. A range that is never set has equal ends,
    ''' so only a date of 1 January 0001 falls inside it.
    ''' </summary>
    Public Fromdate As Date
    Public Todate As Date
    Public Searching As String
    Public Done As Integer
    Public Searchlist As String
    Public ansp As String
    Public ansp1 As String
    Public ansp2 As String
    Public ansp3 As String
    Public ansp4 As String
    Public ansallp As String
    Public ansp3x As String
    Public Dateprint As String
    Public Pubk As Integer
    Public Pubn As Integer
    Public Pageprinted As Integer
    Public I_Start As Integer
    Public I_Counter As Integer
    Private overallRecordIndex As Integer
    Private pageNumber As Integer
    Public LeadDays As Integer
    Public WarningMonths As Integer
    Public Tasks As String
    Public pageno As Integer
    Public Pages As Integer
    Public Scheduled As String
    Public Scheduledv As Integer
    Public Roster As Integer
    Public N2 As Integer
    Public DaysSinceStart As Integer
    Public Namecountx As Integer
    Public Daterange As Integer
    Public LastNameIndex As Integer
    Public CB2 As Integer
    Public Rostertitle As String
    Public FilterActive As Integer
    Public FirstColumnWidth As Integer
    Public Resd As Decimal
    Public Res As String
    Public Code1 As Integer
    Public Code2 As Integer
    Public Compname As String
    Public Unlockcount As Integer
    Public Receipt As String
    Public Unlocked As String
    Public Todayx As String
    Public Entries As Integer
    Public Currentdate As Integer
    Public Viewed As Integer
    Public Linesprinted As Integer
    Public Remainder As Integer
    Public Linesprintedx As Integer

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These Private counters start at 0 when the form is created and keep their value between
    ''' calls. A count that must start fresh on each run has to be reset explicitly before that run.
    ''' </summary>
    Private SearchListPrintPageIndex As Integer
    Private ItemDueDatesPrintPageIndex As Integer
    Private ReviewListPrintPageIndex As Integer
    Private CompletedItemsPrintPageIndex As Integer
    Private RequirementsPrintPageIndex As Integer
    Private RequirementsCriteriaPrintPageIndex As Integer
    Private CriteriaPrintPageIndex As Integer
    Private TrainingCompletedPrintPageIndex As Integer
    Private SchedulePrintPageIndex As Integer
End Class
