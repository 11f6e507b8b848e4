Module Module1
    Public Startdate As Date
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 51 dates, 0 to 50.
    ''' </summary>
    Public Rosterdates(50) As Date
    ''' <summary>
    ''' One slot larger than Rosterdates, so it holds 52 strings, indices 0 to 51.
    ''' </summary>
    Public Rosterdatest(51) As String
    Public Candidatesros(1000, 1000) As String
    Public Comp(10) As String
    Public Compi(10) As Integer
    Public Compx(1000) As Integer
    Public Mark(1000) As Integer
    Public Countcomp(1000) As Integer
    ''' <summary>
    ''' Color is a structure, so cells never set read as Color.Empty, not Nothing.
    ''' </summary>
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
    Public FilterIndex As Integer
    Public Roster As Integer
    Public ItemTotal As Integer
    Public SecondItemTotal As Integer
    Public TotalSlots As Integer
    Public Namecountx As Integer
    Public Currentdate As Integer
    Public Naming As Integer
    Public Countitem4 As Integer
    Public Rempoint As Integer
    Public Selected As Integer
End Module
