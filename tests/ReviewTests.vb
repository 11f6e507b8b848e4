' Reviews, criteria searches and printouts of the main window.
Public Class ReviewTests
    ''' <summary>Actions > Initial Date Entry: a due date in months from today.</summary>
    Private Sub Due(main As Form1, name As Integer, item As Integer, months As Integer)
        Ui.Pick(main, name, item)
        Ui.Click(main.InitialDateEntryToolStripMenuItem)
        main.DateTimePicker1.Value = Today.AddMonths(months)
        Ui.Click(main.Button39, "Yes")
    End Sub

    ''' <summary>Enter / Approve: a completion date days ago, with who completed it.</summary>
    Private Sub Completed(main As Form1, name As Integer, item As Integer, daysAgo As Integer, who As String)
        Ui.Pick(main, name, item)
        ' The days are subtracted from today. For example, 10 gives a completion date ten days
        ' back, which falls inside Range(main, -1, 0), a range from one month back to today, while
        ' 100 falls outside it.
        main.DateTimePicker1.Value = Today.AddDays(-daysAgo)
        Ui.Click(main.Button1, "Yes", who)
    End Sub

    ''' <summary>Actions > Review Within Date Range from today plus fromMonths to today plus toMonths.</summary>
    Private Sub Range(main As Form1, fromMonths As Integer, toMonths As Integer)
        Ui.Click(main.ReviewWithinDateRangeToolStripMenuItem)
        ' DateTimePicker1 holds the start of the range and DateTimePicker2 its end. Range(main, 1,
        ' 0) sets the start one month after the end, which is how the refusal test provokes the
        ' date check.
        main.DateTimePicker1.Value = Today.AddMonths(fromMonths)
        main.DateTimePicker2.Value = Today.AddMonths(toMonths)
    End Sub

    ''' <summary>Pixels of this colour's hue (any dark pixel for black) on the pages.</summary>
    Private Function Ink(pages As Bitmap(), c As Color) As Integer
        ' Counts matching pixels over every page. LockBits asks for Format32bppArgb, so each
        ' Integer copied into px is one pixel as an ARGB value, whatever format the bitmap was
        ' drawn in.
        Dim n = 0
        For Each b In pages
            Dim data = b.LockBits(New Rectangle(Point.Empty, b.Size), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
            ' At 32 bits per pixel a row takes Width*4 bytes with no padding, so Width*Height
            ' integers cover the locked area exactly.
            Dim px(b.Width * b.Height - 1) As Integer
            Runtime.InteropServices.Marshal.Copy(data.Scan0, px, 0, px.Length)
            ' The pixels are unlocked as soon as they are copied, because px is a copy and the
            ' loop below never touches the bitmap.
            b.UnlockBits(data)
            For Each p In px
                Dim k = Color.FromArgb(p)
                ' The span is the gap between the strongest and the weakest channel, so greys,
                ' white and dark anti-aliasing have a small span. For example, (200,190,185) gives
                ' 15, which is too small to count as a colour.
                Dim span = Math.Max(k.R, Math.Max(k.G, k.B)) - Math.Min(k.R, Math.Min(k.G, k.B))
                ' Black matches on brightness alone: (60,60,60) has brightness 60/255, about 0.24,
                ' and counts. Other colours need a span over 60 and a hue within 10 degrees.
                ' Color.Red (255,0,0) has hue 0, Color.Orange (255,165,0) about 38.8 and
                ' Color.Green (0,128,0) 120, so orange ink never counts as red.
                If If(c = Color.Black, k.GetBrightness() < 0.3, span > 60 AndAlso Math.Abs(k.GetHue() - c.GetHue()) < 10) Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>Dark pixels of the page from row y down.</summary>
    Private Function InkBelow(page As Bitmap, y As Integer) As Integer
        ' Clone takes the strip from row y down to the bottom edge, so y must lie inside the page.
        ' Only dark pixels are counted, so a result of 0 means no text or lines were drawn below
        ' y.
        Return Ink({page.Clone(New Rectangle(0, y, page.Width, page.Height - y), page.PixelFormat)}, Color.Black)
    End Function

    <Fact>
    Public Sub ItemDueDatesForANameShowColouredAndPrint()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ann's Fire is set one month overdue and her Gas six months ahead. These are the past and
        ' future dates behind the red and green cells asserted below.
        Due(main, 0, 0, -1)
        Due(main, 0, 1, 6)
        ' Choosing a name in ComboBox1 retitles the print menu item with that name, as the next
        ' assert checks.
        Ui.Choose(main.ComboBox1, 0)
        Assert.Equal("Review Item Due Dates For Ann", main.PrintLicenseCopyToolStripMenuItem.Text)
        ' The ListView3 review is checked only after this print step, so the print also brings up
        ' the on-screen list.
        Dim pages = Ui.Printed(main.PrintDocument4, main.PrintLicenseCopyToolStripMenuItem, "Yes")
        Assert.True(main.ListView3.Visible)
        Assert.Equal({"Fire", "Gas"}, main.ListView3.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
        Assert.Equal(Color.Red, main.ListView3.Items(0).SubItems(1).ForeColor)
        Assert.Equal(Color.Green, main.ListView3.Items(1).SubItems(1).ForeColor)
        ' Save is disabled while the review list is up and is enabled again once Button35 closes
        ' it.
        Assert.False(main.SaveToolStripMenuItem.Enabled)
        Assert.Single(pages)
        Assert.True(Ink(pages, Color.Black) > 0)
        Ui.Click(main.Button35)
        Assert.False(main.ListView3.Visible)
        Assert.True(main.SaveToolStripMenuItem.Enabled)
        ' After closing, the menu text goes back to its generic form, with "Name" in place of Ann.
        Assert.Equal("Review Item Due Dates For Name", main.PrintLicenseCopyToolStripMenuItem.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub DueDatesForAnItemByNameShowEveryNameAndPrint()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Only Bob's Fire gets a date, one month past. The by-name review must still list Ann,
        ' with an empty date cell, and show Bob's cell in red.
        Due(main, 1, 0, -1)
        Ui.Pick(main, 0, 0)
        ' Picking Fire in Ann's row titles this menu item after the item, not after the name.
        Assert.Equal("Review Due Dates For Fire By Name", main.ReviewNameDueDatesByItemToolStripMenuItem.Text)
        Dim pages = Ui.Printed(main.PrintDocument13, main.ReviewNameDueDatesByItemToolStripMenuItem, "Yes")
        Assert.Equal({"Ann", "Bob"}, main.ListView3.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
        Assert.Equal("", main.ListView3.Items(0).SubItems(1).Text)
        Assert.Equal(Color.Red, main.ListView3.Items(1).SubItems(1).ForeColor)
        Assert.True(main.Button35.Visible)
        Assert.Single(pages)
        ' The red ink comes from Bob's overdue row, because Ann's row has no date to colour.
        Assert.True(Ink(pages, Color.Red) > 0)
        main.Close()
    End Sub

    <Fact>
    Public Sub ExpiredItemsAreListedInRed()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ann's Fire falls due in two months and Bob's expired a month ago, so only Bob's date is
        ' past.
        Due(main, 0, 0, 2)
        Due(main, 1, 0, -1)
        Ui.Click(main.ReviewExpiredItemsToolStripMenuItem)
        Assert.True(main.ListBox1.Visible)
        Assert.Equal(Color.Red, main.ListBox1.ForeColor)
        ' A single expired date also yields three lines in
        ' ListCriteriaCountAboveFiveLeavesTheList. So here Ann's future date adds no line, and
        ' Bob's row comes last.
        Assert.Equal(3, main.ListBox1.Items.Count)
        Assert.StartsWith("Bob   Fire", main.ListBox1.Items(2))
        main.Close()
    End Sub

    <Fact>
    Public Sub UpcomingRequirementsListWhatFallsDueWithinTheMonthsAsked()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ann's Fire is due in two months and the other three dates in eight. Only Ann's date lies
        ' within the 3 months asked, so it is the single row after the first two lines.
        Due(main, 0, 0, 2)
        Due(main, 1, 0, 8)
        Due(main, 0, 1, 8)
        Due(main, 1, 1, 8)
        Ui.Click(main.ReviewUpcomingScheduleToolStripMenuItem, "3")
        Assert.True(main.ListBox1.Visible)
        Assert.Contains("within 3 months", main.ListBox1.Items(0))
        Assert.Equal(3, main.ListBox1.Items.Count)
        Assert.StartsWith("Ann   Fire", main.ListBox1.Items(2))
        main.Close()
    End Sub

    <Fact>
    Public Sub LookForwardListsExpiredAndDueRowsInColourUntilDone()
        Dim main = Ui.Window("Ann,Bob,Cy,Di", "Fire,Gas")
        ' Amber is set to 2 months before the dates are entered. The dates are −1, 1, 6 and 14
        ' months, and the range runs from today to 12 months ahead.
        Ui.Click(main.FormatAmberToolStripMenuItem, "2")
        Due(main, 0, 0, -1)
        Due(main, 1, 0, 1)
        Due(main, 2, 0, 6)
        Due(main, 3, 0, 14)
        Range(main, 0, 12)
        ' ComboBox1 is disabled while the range panel is open, and Button12 enables it again.
        Assert.False(main.ComboBox1.Enabled)
        Ui.Click(main.Button9)
        Dim rows = main.ListView2.Items
        Assert.True(main.ListView2.Visible)
        ' The 14-month date lies beyond the range, so three rows remain. The −1-month date lies
        ' before the range start, yet it is still listed first as EXPIRED in red. The 1-month date
        ' falls within the 2 amber months and shows orange, and the 6-month date shows green.
        Assert.Equal(3, rows.Count)
        Assert.Contains("EXPIRED", rows(0).Text)
        Assert.Equal({Color.Red, Color.Orange, Color.Green}, rows.Cast(Of ListViewItem).Select(Function(r) r.ForeColor))
        ' The colour is set on the row itself, while its second cell is expected to stay black.
        Assert.Equal(Color.Black, rows(0).SubItems(1).ForeColor)
        Ui.Click(main.Button12)
        Assert.False(main.ListView2.Visible)
        Assert.True(main.ListView1.Visible)
        Assert.True(main.ComboBox1.Visible And main.ComboBox1.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub CompletedListsTrainingDoneWithinTheRange()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ten days and a hundred days back are compared against a range starting one month back,
        ' so only Ann's completion is listed.
        Completed(main, 0, 0, 10, "Mr Smith")
        Completed(main, 1, 0, 100, "Mr Jones")
        Range(main, -1, 0)
        Ui.Click(main.Button23)
        Assert.True(main.ListView4.Visible)
        Dim row = Assert.Single(main.ListView4.Items.Cast(Of ListViewItem))
        ' SubItems(3) holds who completed the item, the name that Completed passed along with
        ' Button1.
        Assert.Equal({"Ann", "Fire", "Mr Smith"}, {row.Text, row.SubItems(1).Text, row.SubItems(3).Text})
        Ui.Click(main.Button12)
        Assert.False(main.ListView4.Visible)
        Assert.True(main.ListView1.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub AFromDateAfterTheToDateIsRefusedAndCloseRestoresTheCombos()
        Dim main = Ui.Window("Ann", "Fire")
        Due(main, 0, 0, 1)
        ' The start is one month after the end, and both searches must refuse it: Button9 for due
        ' dates and Button23 for completions.
        Range(main, 1, 0)
        Ui.Click(main.Button9, "OK")
        Assert.Contains("Check Date Selection", Ui.Shown())
        Ui.Click(main.Button23, "OK")
        Assert.Contains("later than the search end date", Ui.Shown())
        ' A refused search must not open either result list.
        Assert.False(main.ListView2.Visible Or main.ListView4.Visible)
        Ui.Click(main.Button10)
        ' Button10 closes the range panel and hides its pickers and buttons. It also enables both
        ' combos again, which the range panel had disabled.
        Assert.False(main.DateTimePicker1.Visible Or main.Button9.Visible Or main.Button23.Visible)
        Assert.True(main.ComboBox1.Enabled And main.ComboBox2.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub LookForwardMenuFindsPrintsAndCloses()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ann is overdue (red) and Bob is due in six months (green). A one-term criteria search
        ' for Ann leaves only her row in ListView6.
        Due(main, 0, 0, -1)
        Due(main, 1, 0, 6)
        Range(main, 0, 12)
        Ui.Click(main.Button9)
        Ui.Click(main.CriteriaToolStripMenuItem, "1", "Ann", "Yes")
        Assert.True(main.ListView6.Visible)
        Dim row = Assert.Single(main.ListView6.Items.Cast(Of ListViewItem))
        Assert.StartsWith("Ann  Fire", row.Text)
        Assert.Equal(Color.Red, row.ForeColor)
        Dim pages = Ui.Printed(main.PrintDocument10, main.PrintToolStripMenuItem5)
        ' The criteria printout must carry Ann's red row and none of Bob's green one.
        Assert.True(Ink(pages, Color.Red) > 0 And Ink(pages, Color.Green) = 0)
        ' After the criteria list is closed, PrintDocument9 prints the whole Look Forward list on
        ' one page, with both colours present.
        Ui.Click(main.CloseToolStripMenuItem)
        Assert.False(main.ListView6.Visible)
        pages = Ui.Printed(main.PrintDocument9, main.PrintToolStripMenuItem4)
        Assert.Single(pages)
        Assert.True(Ink(pages, Color.Red) > 0 And Ink(pages, Color.Green) > 0)
        main.Close()
    End Sub

    <Fact>
    Public Sub CompletedMenuFindsPrintsAndCloses()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Both completions are five days old, so both fall inside the one-month range. The search
        ' term then matches only Bob's completer.
        Completed(main, 0, 0, 5, "Mr Smith")
        Completed(main, 1, 0, 5, "Mr Jones")
        Range(main, -1, 0)
        Ui.Click(main.Button23)
        Ui.Click(main.CriteriaToolStripMenuItem3, "1", "Jones", "Yes")
        Assert.True(main.ListView7.Visible)
        Assert.Equal("Bob", Assert.Single(main.ListView7.Items.Cast(Of ListViewItem)).Text)
        Assert.Single(Ui.Printed(main.PrintDocument11, main.CriteriaToolStripMenuItem2))
        ' HelloToolStripMenuItem closes the criteria list ListView7. PrintDocument12 then prints
        ' the full completed list.
        Ui.Click(main.HelloToolStripMenuItem)
        Assert.False(main.ListView7.Visible)
        Dim pages = Ui.Printed(main.PrintDocument12, main.ListViewPrintToolStripMenuItem)
        Assert.True(Ink(pages, Color.Black) > 0)
        main.Close()
    End Sub

    <Fact>
    Public Sub ListMenuNarrowsExcludesPrintsAndCloses()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Three expired dates: Ann's Fire −1 month, Ann's Gas −2 and Bob's Fire −3.
        Due(main, 0, 0, -1)
        Due(main, 0, 1, -2)
        Due(main, 1, 0, -3)
        Ui.Click(main.ReviewExpiredItemsToolStripMenuItem)
        Ui.Click(main.CriteriaToolStripMenuItem1, "1", "Fire", "Yes")
        Assert.Contains("Fire training", main.ListBox1.Items(0))
        ' Narrowing to Fire leaves four lines, headed by a "Fire training" line, with Ann's and
        ' Bob's Fire rows among them. Excluding Ann then removes one line, leaving three with
        ' Bob's row last.
        Assert.Equal(4, main.ListBox1.Items.Count)
        Ui.Click(main.ExcludeToolStripMenuItem, "Ann")
        Assert.Equal(3, main.ListBox1.Items.Count)
        Assert.StartsWith("Bob   Fire", main.ListBox1.Items(2))
        Dim pages = Ui.Printed(main.PrintDocument6, main.PrintToolStripMenuItem2)
        Assert.True(Ink(pages, Color.Black) > 0)
        Ui.Click(main.CloseToolStripMenuItem1)
        ' CloseToolStripMenuItem1 hides Button34 as well as the list.
        Assert.False(main.ListBox1.Visible Or main.Button34.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub FormatAmberTurnsDueDatesWithinTheMonthsOrange()
        Dim main = Ui.Window("Ann", "Fire")
        Due(main, 0, 0, 2)
        ' Two months ahead is green while no amber window covers it. Once amber is set to 3
        ' months, the same cell turns orange without any new date being entered.
        Assert.Equal(Color.Green, main.ListView1.Items(0).SubItems(1).ForeColor)
        Ui.Click(main.FormatAmberToolStripMenuItem, "3")
        Assert.Equal(Color.Orange, main.ListView1.Items(0).SubItems(1).ForeColor)
        main.Close()
    End Sub

    <Fact>
    Public Sub TaskListKeepsItsTextAfterSave()
        Dim main = Ui.Window("Ann", "Fire")
        Ui.Click(main.TaskListToolStripMenuItem)
        Assert.True(main.TextBox7.Visible)
        main.TextBox7.Text = "Book the fire course"
        Ui.Click(main.Button33)
        Assert.False(main.TextBox7.Visible)
        Ui.Click(main.TaskListToolStripMenuItem)
        Assert.Equal("Book the fire course", main.TextBox7.Text)
        ' The text is kept in main.Tasks as well as in TextBox7, so it survives hiding the box
        ' with Button33.
        Assert.Equal("Book the fire course", main.Tasks)
        main.Close()
    End Sub

    <Fact>
    Public Sub FormatAmberCancelKeepsTheMonthsAndALargeAnswerIsTaken()
        Dim main = Ui.Window("Ann", "Fire")
        Due(main, 0, 0, 2)
        Ui.Click(main.FormatAmberToolStripMenuItem, "3")
        ' Cancel must leave the 3-month amber window in place, so the two-month date stays orange.
        Ui.Click(main.FormatAmberToolStripMenuItem, "Cancel")
        Assert.Equal(Color.Orange, main.ListView1.Items(0).SubItems(1).ForeColor)
        Ui.Click(main.FormatAmberToolStripMenuItem, "25")
        ' 25 is taken as it stands, so the warning months accept values beyond two years.
        Assert.Equal(25, main.WarningMonths)
        main.Close()
    End Sub

    <Fact>
    Public Sub DueDatesByNamePrintColoursEachRowByItsOwnDate()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        Ui.Click(main.FormatAmberToolStripMenuItem, "3")
        ' With amber at 3 months, Ann's Fire (−1) is red and Bob's (+1) orange. Orange ink on the
        ' page shows that each printed row takes its own date's colour.
        Due(main, 0, 0, -1)
        Due(main, 1, 0, 1)
        Ui.Pick(main, 0, 0)
        Dim pages = Ui.Printed(main.PrintDocument13, main.ReviewNameDueDatesByItemToolStripMenuItem, "Yes")
        Assert.True(Ink(pages, Color.Orange) > 0)
        main.Close()
    End Sub

    <Fact>
    Public Sub CompletedCriteriaAnsweredNoMatchesTheCompletedRows()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        Completed(main, 0, 0, 5, "Mr Smith")
        Completed(main, 1, 0, 5, "Mr Jones")
        Range(main, -1, 0)
        Ui.Click(main.Button23)
        ' With one term, answering "No" still keeps only the rows holding that term, so Ann's row
        ' alone is listed.
        Ui.Click(main.CriteriaToolStripMenuItem3, "1", "Smith", "No")
        Assert.Equal("Ann", Assert.Single(main.ListView7.Items.Cast(Of ListViewItem)).Text)
        main.Close()
    End Sub

    ' A one-page list prints no lines past its own after a longer Look Forward list.
    <Fact>
    Public Sub DueDatePrintoutsStopAtTheEndOfTheirList()
        Dim main = Ui.Window("Ann,Bob,Cy,Di", "Fire,Gas")
        ' Every name gets Fire due in 1 month and Gas in 2, so the Look Forward list holds eight
        ' rows. That is longer than Ann's two-item review or the four-name review for Fire printed
        ' below.
        For n = 0 To 3
            Due(main, n, 0, 1)
            Due(main, n, 1, 2)
        Next
        Range(main, 0, 12)
        Ui.Click(main.Button9)
        ' Button12 closes the Look Forward list first, because ComboBox1 stays disabled while the
        ' range results are up.
        Ui.Click(main.Button12)
        Ui.Choose(main.ComboBox1, 0)
        Dim page = Ui.Printed(main.PrintDocument4, main.PrintLicenseCopyToolStripMenuItem, "Yes").Single()
        Assert.Equal(0, InkBelow(page, 105))
        Ui.Click(main.Button35)
        Ui.Pick(main, 0, 0)
        page = Ui.Printed(main.PrintDocument13, main.ReviewNameDueDatesByItemToolStripMenuItem, "Yes").Single()
        Assert.Equal(0, InkBelow(page, 145))
        main.Close()
    End Sub

    ' A criteria printout holds no rows of a longer list printed or searched before it.
    <Fact>
    Public Sub CriteriaPrintoutsStopAtTheEndOfTheirList()
        Dim main = Ui.Window("Ann,Bob", "Fire,Oil")
        ' Each name gets Fire due in a month and Oil completed five days ago. The completer names
        ' are built from n, giving "Mr 0" for Ann and "Mr 1" for Bob.
        For n = 0 To 1
            Due(main, n, 0, 1)
            Completed(main, n, 1, 5, "Mr " & n)
        Next
        Range(main, -1, 12)
        Ui.Click(main.Button9)
        ' A two-term search for Ann or Bob fills the criteria list with both rows before the
        ' one-term search for Ann replaces it.
        Ui.Click(main.CriteriaToolStripMenuItem, "2", "Ann", "Bob", "Yes")
        Ui.Click(main.CloseToolStripMenuItem)
        Ui.Click(main.CriteriaToolStripMenuItem, "1", "Ann", "Yes")
        ' The full list is printed first, so any stale rows would come from the longer printout
        ' just made.
        Ui.Printed(main.PrintDocument9, main.PrintToolStripMenuItem4)
        Dim page = Ui.Printed(main.PrintDocument10, main.PrintToolStripMenuItem5).Single()
        Assert.Equal(0, InkBelow(page, 92))
        Range(main, -1, 0)
        Ui.Click(main.Button23)
        ' "Mr" matches both completions, and "Mr 1" then matches Bob's alone. This second search
        ' is the one whose printout must end early.
        Ui.Click(main.CriteriaToolStripMenuItem3, "1", "Mr", "Yes")
        Ui.Click(main.HelloToolStripMenuItem)
        Ui.Click(main.CriteriaToolStripMenuItem3, "1", "Mr 1", "Yes")
        page = Ui.Printed(main.PrintDocument11, main.CriteriaToolStripMenuItem2).Single()
        Assert.Equal(0, InkBelow(page, 78))
        main.Close()
    End Sub

    ' Criteria answered "No" after a "Yes" prints its rows in their own colours, not those of the "Yes" rows.
    <Fact>
    Public Sub LookForwardCriteriaNoPrintsItsRowsInTheirOwnColours()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        Due(main, 0, 0, -1)
        Due(main, 1, 0, 6)
        Range(main, 0, 12)
        Ui.Click(main.Button9)
        ' Bob's green row is searched first. After Close, answering "No" for Ann must give a
        ' red-only printout, with no colour left from Bob's row.
        Ui.Click(main.CriteriaToolStripMenuItem, "1", "Bob", "Yes")
        Ui.Click(main.CloseToolStripMenuItem)
        Ui.Click(main.CriteriaToolStripMenuItem, "1", "Ann", "No")
        Assert.StartsWith("Ann  Fire", Assert.Single(main.ListView6.Items.Cast(Of ListViewItem)).Text)
        Dim pages = Ui.Printed(main.PrintDocument10, main.PrintToolStripMenuItem5)
        Assert.True(Ink(pages, Color.Red) > 0 And Ink(pages, Color.Green) = 0)
        main.Close()
    End Sub

    <Fact>
    Public Sub SeeSchedulingShowsOnlyScheduledRows()
        Dim main = Ui.Window("Ann", "Fire")
        Due(main, 0, 0, -1)
        Range(main, 0, 12)
        Ui.Click(main.Button9)
        Ui.Click(main.CriteriaToolStripMenuItem, "1", "Ann", "Yes")
        ' No schedule was entered, so See Scheduling shows ListView6 with no rows.
        Assert.Single(main.ListView6.Items)
        Ui.Click(main.SseeSchedulingToolStripMenuItem)
        Assert.True(main.ListView6.Visible)
        Assert.Empty(main.ListView6.Items)
        main.Close()
    End Sub

    ' Due dates by name for an item other than the first left the shared item counter on that item,
    ' so the next grid rebuild started its first row mid-row.
    <Fact>
    Public Sub DueDatesByNameForALaterItemLeaveTheGridRebuildInLine()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Only Ann's Gas, the second item, gets a date, so her Fire cell is empty. Setting amber
        ' then forces the grid rebuild that is checked.
        Due(main, 0, 1, 6)
        Ui.Pick(main, 0, 1)
        ' The review is run once answered "No" and once through a printed "Yes", and each is
        ' followed by a rebuild whose cells are checked.
        Ui.Click(main.ReviewNameDueDatesByItemToolStripMenuItem, "No")
        Ui.Click(main.FormatAmberToolStripMenuItem, "3")
        Dim ann = main.ListView1.Items(0).SubItems
        ' Ann's row must be in line: SubItems(1) for Fire is empty and SubItems(2) equals
        ' main.Datess(0, 1).
        Assert.Equal({"", main.Datess(0, 1)}, {ann(1).Text, ann(2).Text})
        Ui.Pick(main, 0, 1)
        Ui.Printed(main.PrintDocument13, main.ReviewNameDueDatesByItemToolStripMenuItem, "Yes")
        Ui.Click(main.FormatAmberToolStripMenuItem, "3")
        ann = main.ListView1.Items(0).SubItems
        Assert.Equal({"", main.Datess(0, 1)}, {ann(1).Text, ann(2).Text})
        main.Close()
    End Sub

    ' The criteria searches: "No" to "either criteria?" keeps the rows holding every term; a count past
    ' the five terms they test is refused; printing a search that found nothing prints no rows.
    <Fact>
    Public Sub CriteriaAnsweredNoNeedTheTermsAllAndAnEmptyResultPrintsNoRows()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Ann has Fire and Gas completions with different completers, and Bob has Fire with the
        ' same completer as Ann's Fire.
        Completed(main, 0, 0, 5, "Mr Smith")
        Completed(main, 0, 1, 5, "Mr Jones")
        Completed(main, 1, 0, 5, "Mr Smith")
        Range(main, -1, 12)
        Ui.Click(main.Button9)
        ' Answering "No" needs both Ann and Fire, so Ann's Gas and Bob's Fire drop out.
        Ui.Click(main.CriteriaToolStripMenuItem, "2", "Ann", "Fire", "No")
        Assert.StartsWith("Ann  Fire", Assert.Single(main.ListView6.Items.Cast(Of ListViewItem)).Text)
        ' A count of 7 exceeds the five terms and is refused, leaving the single row.
        Ui.Click(main.CriteriaToolStripMenuItem, "7")
        Assert.Single(main.ListView6.Items)
        Range(main, -1, 0)
        Ui.Click(main.Button23)
        ' Only Ann's Fire row holds both Ann and that completer: her Gas has the other completer,
        ' and Bob's Fire lacks Ann.
        Ui.Click(main.CriteriaToolStripMenuItem3, "2", "Ann", "Smith", "No")
        Dim row = Assert.Single(main.ListView7.Items.Cast(Of ListViewItem))
        Assert.Equal({"Ann", "Fire"}, {row.Text, row.SubItems(1).Text})
        Ui.Click(main.CriteriaToolStripMenuItem3, "7")
        ' Nobody is named Cy, so the list is empty. Its printout must show no ink below row 55.
        Ui.Click(main.CriteriaToolStripMenuItem3, "1", "Cy", "Yes")
        Assert.Empty(main.ListView7.Items)
        Dim page = Ui.Printed(main.PrintDocument11, main.CriteriaToolStripMenuItem2).Single()
        Assert.Equal(0, InkBelow(page, 55))
        main.Close()
    End Sub

    ' The item due dates printout left out the last dated item of a name with an undated one before
    ' it, and the review left the shared counters on that name, so the next grid rebuild lost rows.
    <Fact>
    Public Sub ItemDueDatesPrintoutListsTheItemsShownAndLeavesTheGridWhole()
        Dim main = Ui.Window("Ann,Bob", "Fire,Gas")
        ' Only Bob's Gas has a date, so his Fire cell stays undated ahead of it.
        Due(main, 1, 1, 6)
        Ui.Choose(main.ComboBox1, 1)
        Dim page = Ui.Printed(main.PrintDocument4, main.PrintLicenseCopyToolStripMenuItem, "Yes").Single()
        Assert.Equal("Gas", Assert.Single(main.ListView3.Items.Cast(Of ListViewItem)).Text)
        ' The dated Gas row must reach the page, so ink is expected below row 55.
        Assert.True(InkBelow(page, 55) > 0)
        ' The rebuild after the review must keep both names, and keep Bob's Gas cell filled.
        Ui.Click(main.FormatAmberToolStripMenuItem, "1")
        Assert.Equal({"Ann", "Bob"}, main.ListView1.Items.Cast(Of ListViewItem).Select(Function(r) r.Text))
        Assert.NotEqual("", main.ListView1.Items(1).SubItems(2).Text)
        main.Close()
    End Sub

    ' The list's Criteria holds five terms: a larger count cancels, as 0 does, and leaves the list.
    <Fact>
    Public Sub ListCriteriaCountAboveFiveLeavesTheList()
        Dim main = Ui.Window("Ann", "Fire")
        Due(main, 0, 0, -1)
        Ui.Click(main.ReviewExpiredItemsToolStripMenuItem)
        ' The single expired date gives three lines, and a refused count of 7 leaves all three.
        Ui.Click(main.CriteriaToolStripMenuItem1, "7")
        Assert.Equal(3, main.ListBox1.Items.Count)
        main.Close()
    End Sub
End Class
