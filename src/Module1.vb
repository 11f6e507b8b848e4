Module Module1
    Public Startdate As Date
    Public Rosterdates(50) As Date
    Public Rosterdatest(51) As String
    Public Candidatesros(1000, 1000) As String
    Public Comp(10) As String
    Public Compi(10) As Integer
    Public Compx(1000) As Integer
    Public Mark(1000) As Integer
    Public Countcomp(1000) As Integer
    Public CellColors(1000, 1000) As Color
    Public Clrtext(1000, 1000) As String
    Public Possscore(1000) As Integer
    Public Incomplete(1000) As Integer
    Public Totalcomp(1000) As Integer
    Public Dates(1000, 1000) As Date
    Public LeftList(1000) As String
    Public RightList(1000) As String
    Public Filtered(1000) As Integer
    Public Filteredx(1000) As Integer
    Public FirstComboSelection As Integer
    Public SecondComboSelection As Integer
    Public Listx As Integer
    Public ItemCount As Integer
    Public Namecx As Integer
    Public Rostertitle As String
    Public Viewed As Integer
    Public FilterActive As Integer
    Public Roster As Integer
    Public ItemTotal As Integer
    Public SecondItemTotal As Integer
    Public DaysSinceStart As Integer
    Public Namecountx As Integer
    Public Currentdate As Integer
    Public Naming As Integer
    Public Countitem4 As Integer
    Public Rempoint As Integer
    Public Selected As Integer

    ''' <summary>
    ''' The PrintPage handlers draw in hundredths of an inch, as a printer's page does on Windows. Under Mono
    ''' a printer's page is drawn in points (1/72 inch), so it is scaled back; a preview needs no scaling.
    ''' </summary>
    Public Sub PageUnits(sender As Object, e As Printing.PrintPageEventArgs)
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not sender.PrintController.IsPreview Then e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
    End Sub
End Module
