' Form8, the roster, opened as a user opens it: Form1's Rostering menu.
Public Class Form8Tests
    Implements IDisposable

    ''' <summary>
    ''' Set by Roster, or directly by the tests that build the name list themselves; Due,
    ''' EditFirstItem and RosterWithTwoItemsAndADuty all read it, so they must run after it is set.
    ''' </summary>
    Private main As Form1
    ''' <summary>
    ''' Day 0 of every roster here. Headers read day/month, so column 1 is "5/3", and column 32 (day
    ''' 31) lands on 5 April because March has 31 days.
    ''' </summary>
    Private ReadOnly StartDay As Date = #3/5/2024#

    Public Sub New()
        ' The roster state is module-wide; each test starts from it as the program starts.
        Array.Clear(Candidatesros, 0, Candidatesros.Length)
        ' Array.Clear sets each element to its type's default, so a test sees no duties, colours
        ' or due dates left behind by an earlier one.
        Array.Clear(Clrtext, 0, Clrtext.Length)
        Array.Clear(Dates, 0, Dates.Length)
        Array.Clear(Filtered, 0, Filtered.Length)
        ' A filter, or a roster shown from a later day, would otherwise change which rows and
        ' columns the next test's Cell and Names read.
        FilterActive = 0
        Viewed = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied first because disposing a form takes it out of Application.OpenForms,
        ' which would change the collection during the loop.
        For Each f In Application.OpenForms.OfType(Of Form)().ToList()
            f.Dispose()
        Next
        ' Reset here because one test sets it to 40 and the constructor leaves it alone.
        SecondComboSelection = 0
    End Sub

    ''' <summary>The main window with names from Actions > Add Name, then Rostering.</summary>
    Private Function Roster(ParamArray names() As String) As Form8
        main = Ui.MainWindow()
        For Each n In names
            Ui.AddName(main, n)
        Next
        ' Names must already be in Form1 when the roster opens, since the tests expect its name
        ' list to match them.
        Return OpenRoster()
    End Function

    Private Function OpenRoster() As Form8
        Ui.Click(main.RosterToolStripMenuItem)
        ' Single fails if no roster or more than one is open, so each test may open only one.
        Return Application.OpenForms.OfType(Of Form8)().Single()
    End Function

    ''' <summary>Picks the date and clicks Set Roster Start Date.</summary>
    Private Sub Start(f As Form8)
        f.DateTimePicker3.Value = StartDay
        ' Must come before Enter, because choosing a day needs the 32 dates this click puts in
        ' ComboBox2.
        Ui.Click(f.Button41)
    End Sub

    ''' <summary>Enter Into Roster: name, first day, duty, number of days and colour.</summary>
    Private Sub Enter(f As Form8, name As Integer, day As Integer, duty As String, days As Integer, colour As String)
        ' Name and day are positions in the two combo boxes; day 0 is the start date.
        Ui.Choose(f.ComboBox1, name)
        Ui.Choose(f.ComboBox2, day)
        f.TextBox6.Text = duty
        f.TextBox1.Text = CStr(days)
        ' The colour is entered by name; "Red" is later checked as Color.Red on the cell.
        f.ComboBox4.Text = colour
        Ui.Click(f.Button40)
    End Sub

    Private Function Cell(f As Form8, row As Integer, day As Integer) As ListViewItem.ListViewSubItem
        ' Sub-item 0 holds the name, so day d sits at sub-item 1 + d; this holds only while the
        ' roster is shown from day 0.
        Return f.ListView1.Items(row).SubItems(1 + day)
    End Function

    Private Function Names(f As Form8) As String
        Return String.Join(",", f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
    End Function

    ''' <summary>Training item 0 recorded in Form1 as due on the given date for name 0.</summary>
    Private Sub Due(dueDate As Date)
        ' Adds one item with a validity of 12, then overwrites its due date for name 0, so only
        ' the date given here matters.
        Ui.AddItem(main, "First Aid", 12)
        Dates(0, 0) = dueDate
    End Sub

    <Fact>
    Public Sub SetStartDateShowsNamesAnd32Days()
        Dim f = Roster("Ann", "Bob")
        Start(f)
        Assert.Equal("Ann,Bob", Names(f))
        Assert.Equal(32, f.ComboBox2.Items.Count)
        Assert.Equal("5/3", f.ListView1.Columns(1).Text)
        Assert.Equal("5/4", f.ListView1.Columns(32).Text)
        Assert.False(f.Button41.Visible)
    End Sub

    <Fact>
    Public Sub EnterIntoRosterWritesTheRunAndListsDueTraining()
        Dim f = Roster("Ann")
        ' Due on 9 March, day 4. Both days of the run (days 3 and 4) are expected to carry the
        ' star, and day 5 stays blank.
        Due(StartDay.AddDays(4))
        Start(f)
        Enter(f, 0, 3, "AB", 2, "Red")
        Assert.Equal({"", "AB*", "AB*", ""}, {2, 3, 4, 5}.Select(Function(d) Cell(f, 0, d).Text))
        Assert.Equal(Color.Red, Cell(f, 0, 3).ForeColor)
        Assert.True(f.ListBox1.Visible)
        Assert.Contains(f.ListBox1.Items.Cast(Of String)(), Function(s) s.StartsWith("First Aid"))
        Ui.Click(f.Button51)
        ' Button51 hides the due-training list again.
        Assert.False(f.ListBox1.Visible)
    End Sub

    ' The same date chosen again after the placeholder came back.
    <Fact>
    Public Sub EnterTwiceOnTheSameDate()
        Dim f = Roster("Ann")
        Start(f)
        Enter(f, 0, 3, "AB", 2, "Red")
        ' The second run covers day 3 only, so day 4 keeps "AB". With nothing due, neither day is
        ' starred.
        Enter(f, 0, 3, "CD", 1, "Blue")
        Assert.Equal({"CD", "AB"}, {3, 4}.Select(Function(d) Cell(f, 0, d).Text))
    End Sub

    <Fact>
    Public Sub FilterAddsAndRemovesNamesAndUnfilterShowsAll()
        Dim f = Roster("Ann", "Bob", "Cid")
        Start(f)
        Ui.Click(f.FilterToolStripMenuItem)
        ' Button48 adds the chosen name to the filter and Button49 removes it. The grid then shows
        ' only the added names, in list order.
        Ui.Choose(f.ComboBox1, 1)
        Ui.Click(f.Button48)
        Ui.Choose(f.ComboBox1, 2)
        Ui.Click(f.Button48)
        Assert.Equal("Bob,Cid", Names(f))
        Ui.Choose(f.ComboBox1, 1)
        Ui.Click(f.Button49)
        Assert.Equal("Cid", Names(f))
        Ui.Click(f.UnFilterToolStripMenuItem)
        Assert.Equal("Ann,Bob,Cid", Names(f))
        Assert.False(f.Button48.Visible)
    End Sub

    <Fact>
    Public Sub SaveThenOpenRestoresTheRoster()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "form8test.rof")
        ' Deleting first means the open step can only read what this test saves.
        IO.File.Delete(path)
        Dim f = Roster("Ann", "Bob")
        Start(f)
        Enter(f, 1, 2, "N", 2, "Blue")
        Ui.Click(f.FilterToolStripMenuItem)
        Ui.Choose(f.ComboBox1, 1)
        Ui.Click(f.Button48)
        f.TextBox3.Text = "March"
        ' The last argument answers the click's prompt, here with the file to save to.
        Ui.Click(f.SaveToolStripMenuItem, path)
        Ui.Click(f.NewToolStripMenuItem1)
        Assert.Equal(0, f.ListView1.Items.Count)
        Ui.Click(f.OpenToolStripMenuItem1, path)
        Assert.Equal("March", f.TextBox3.Text)
        ' Both names are still in the name box although the grid shows only Bob, so the filter is
        ' restored as well as the full list.
        Assert.Equal(2, f.ComboBox1.Items.Count)
        Assert.Equal("5/3", f.ComboBox2.Items(0))
        Assert.Equal("Bob", Names(f))
        ' Bob's run on days 2 and 3 is now in row 0, because the filter leaves him as the only
        ' row.
        Assert.Equal("N", Cell(f, 0, 3).Text)
        Assert.Equal(Color.Blue, Cell(f, 0, 3).ForeColor)
        Assert.False(f.Button41.Visible Or f.DateTimePicker3.Visible)
        Assert.True(f.Button48.Visible And f.Button49.Visible)
    End Sub

    <Fact>
    Public Sub NewStartDateKeepsThePatternFromTheNewDate()
        Dim f = Roster("Ann", "Bob")
        Start(f)
        Enter(f, 0, 0, "N", 1, "Red")
        ' "Yes" confirms the change; Button28 then applies the date picked below.
        Ui.Click(f.NewStartDateToolStripMenuItem, "Yes")
        Assert.True(f.Button28.Visible)
        f.DateTimePicker3.Value = #4/10/2024#
        Ui.Click(f.Button28)
        Assert.Equal("10/4", f.ListView1.Columns(1).Text)
        Assert.Equal("Ann,Bob", Names(f))
        Assert.Equal(2, f.ComboBox1.Items.Count)
        ' Day 0 keeps its duty when the start moves to 10 April: entries stay with their day
        ' position, not with the calendar date.
        Assert.Equal("N", Cell(f, 0, 0).Text)
        Assert.False(f.Button28.Visible Or f.DateTimePicker3.Visible)
    End Sub

    <Fact>
    Public Sub NewClearsTheRosterForANewStartDate()
        Dim f = Roster("Ann")
        Start(f)
        Enter(f, 0, 0, "N", 1, "Red")
        Ui.Click(f.NewToolStripMenuItem1)
        ' The sum is zero only if both the grid and the name box are empty.
        Assert.Equal(0, f.ListView1.Items.Count + f.ComboBox1.Items.Count)
        Assert.True(f.Button41.Visible And f.DateTimePicker3.Visible)
        Start(f)
        Assert.Equal("", Cell(f, 0, 0).Text)
    End Sub

    <Fact>
    Public Sub RefreshMarksTrainingDueByTheStart()
        Dim f = Roster("Ann")
        Start(f)
        Enter(f, 0, 0, "N", 1, "Red")
        ' Set after the entry, so only Refresh can add the star. A due date before the start still
        ' counts.
        Due(StartDay.AddDays(-1))
        Ui.Click(f.RefreshToolStripMenuItem)
        Assert.Equal("N*", Cell(f, 0, 0).Text)
    End Sub

    <Fact>
    Public Sub PrintDrawsTheRoster()
        Dim f = Roster("Ann")
        Start(f)
        Enter(f, 0, 0, "NNN", 3, "Red")
        Dim preview As New Printing.PreviewPrintController()
        ' The preview controller draws pages to images instead of a printer, so the drawn page can
        ' be inspected.
        f.PrintDocument1.PrintController = preview
        Ui.Click(f.PrintToolStripMenuItem, "OK")
        Dim page As New Bitmap(Assert.Single(preview.GetPreviewPageInfo()).Image)
        ' Looks for a strongly red pixel (red above 200, green below 80), which shows the red duty
        ' text was drawn.
        Dim red = Enumerable.Range(0, page.Width).Any(Function(x) Enumerable.Range(0, page.Height).Any(
            Function(y) page.GetPixel(x, y).R > 200 And page.GetPixel(x, y).G < 80))
        Assert.True(red)
    End Sub

    <Fact>
    Public Sub ExitClosesOnlyWhenChangesAreSaved()
        Dim f = Roster("Ann")
        ' "No" to the save question keeps the roster open; "Yes" lets it close and dispose.
        Ui.Click(f.NewToolStripMenuItem, "No")
        Assert.True(f.Visible)
        Ui.Click(f.NewToolStripMenuItem, "Yes")
        Assert.True(f.IsDisposed)
    End Sub

    ' Faults mended.

    <Fact>
    Public Sub EnterWorksForNamesWhoseColoursWereNeverSet()
        main = Ui.MainWindow()
        ' As Form1 sets them for names loaded from a file, without Add Name's cells.
        LeftList(0) = "Ann"
        ' Setting the list and count directly gives a name without the per-name cells that Add
        ' Name would create.
        FirstComboSelection = 1
        Dim f = OpenRoster()
        Start(f)
        Enter(f, 0, 1, "AB", 1, "Red")
        Assert.Equal("AB", Cell(f, 0, 1).Text)
    End Sub

    <Fact>
    Public Sub DueTrainingLeavesTheDayAfterTheRunUncoloured()
        Dim f = Roster("Ann")
        Due(StartDay)
        Start(f)
        Enter(f, 0, 3, "AB", 3, "Red")
        ' The run covers days 3, 4 and 5, so day 6 is the first day after it and must keep its
        ' plain colour.
        Assert.Equal("White", Clrtext(0, 6))
    End Sub

    <Fact>
    Public Sub ARunPastTheLastDayMarksTrainingDueWithinIt()
        Dim f = Roster("Ann")
        Due(StartDay.AddDays(40))
        Start(f)
        ' Day 31 is the last column, yet the run goes on for 30 days. The due date, day 40, lies
        ' inside the run, so the visible day is starred and the item is listed.
        Enter(f, 0, 31, "AB", 30, "Red")
        Assert.Equal("AB*", Cell(f, 0, 31).Text)
        Assert.Contains(f.ListBox1.Items.Cast(Of String)(), Function(s) s.StartsWith("First Aid"))
    End Sub

    <Fact>
    Public Sub RefreshShowsUnsetCellsOfAnOpenedRosterBlank()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "form8unset.rof")
        IO.File.Delete(path)
        main = Ui.MainWindow()
        LeftList(0) = "Ann"
        FirstComboSelection = 1
        Dim f = OpenRoster()
        Start(f)
        ' Saves a started roster that has no entries, so every day cell in the file is unset.
        Ui.Click(f.SaveToolStripMenuItem, path)
        Ui.Click(f.OpenToolStripMenuItem1, path)
        Ui.Click(f.RefreshToolStripMenuItem)
        Assert.Equal("", Cell(f, 0, 0).Text)
    End Sub

    <Fact>
    Public Sub RefreshWorksForNamesWhoseDaysWereNeverSet()
        main = Ui.MainWindow()
        ' As Form1 sets them for names loaded from a file, without Add Name's cells.
        LeftList(0) = "Ann"
        FirstComboSelection = 1
        Dim f = OpenRoster()
        Start(f)
        Ui.Click(f.RefreshToolStripMenuItem)
        Assert.Equal("Ann", Names(f))
    End Sub

    <Fact>
    Public Sub EnterInARosterShownFromALaterDayGoesToTheChosenDay()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "form8viewed.rof")
        ' One name's roster from 5 March, saved while shown from its fourth day (Viewed 3).
        IO.File.WriteAllText(path, "#2024-03-05#,"""",3,0,0," & String.Concat(Enumerable.Repeat(""""","""",", 32)))
        Dim f = Roster("Ann")
        Ui.Click(f.OpenToolStripMenuItem1, path)
        ' Day 5 is 10 March. Shown from day 3, it appears at sub-item 1 + 5 - 3 = 3, where Cell
        ' would look in the wrong place.
        Enter(f, 0, 5, "AB", 1, "Red")
        Assert.Equal("10/3", f.ListView1.Columns(3).Text)
        Assert.Equal("AB", f.ListView1.Items(0).SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub EnterChecksTrainingItemsPastTheDateColumnCount()
        Dim f = Roster("Ann")
        ' 40 items as Add Item leaves them; the 36th is due.
        SecondComboSelection = 40
        RightList(35) = "Item 36"
        Dates(0, 35) = StartDay
        Start(f)
        Enter(f, 0, 0, "AB", 1, "Red")
        Assert.Contains(f.ListBox1.Items.Cast(Of String)(), Function(s) s.StartsWith("Item 36"))
    End Sub

    ''' <summary>Form1's Edit Item: Insert (Button7) or Remove (Button4) at the first item.</summary>
    Private Sub EditFirstItem(button As Button, ParamArray answers() As String)
        Ui.Click(main.EditItemToolStripMenuItem1)
        ' Chooses item 0 before the click, so Insert and Remove act on the first item.
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(button, answers)
    End Sub

    Private Function RosterWithTwoItemsAndADuty() As Form8
        Dim f = Roster("Ann")
        Ui.AddItem(main, "First Aid", 12)
        Ui.AddItem(main, "Fire", 12)
        Start(f)
        ' Name 0 has "AB" on day 1 only, so any shift of the duty days would show in the checks
        ' below.
        Enter(f, 0, 1, "AB", 1, "Red")
        Return f
    End Function

    <Fact>
    Public Sub InsertItemLeavesTheRosterDays()
        RosterWithTwoItemsAndADuty()
        EditFirstItem(main.Button7, "Manual", "Yes", "12", "Yes")
        ' Candidatesros(0, d) is expected to hold name 0's duty for day d; changing Form1's items
        ' must leave it in place.
        Assert.Equal({"", "AB", ""}, {Candidatesros(0, 0), Candidatesros(0, 1), Candidatesros(0, 2)})
    End Sub

    <Fact>
    Public Sub RemoveItemLeavesTheRosterDays()
        RosterWithTwoItemsAndADuty()
        EditFirstItem(main.Button4, "Yes")
        Assert.Equal({"", "AB", ""}, {Candidatesros(0, 0), Candidatesros(0, 1), Candidatesros(0, 2)})
    End Sub
End Class
