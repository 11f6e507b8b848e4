' SEARCH, the ENTER button (schedule, reminder, comment), DELETE, Done, Clear All and the status menus.
Public Class ScheduleTests
    ' Alice and First Aid, completed today unless undated.
    Private Function Window(Optional dated As Boolean = True) As Form1
        Dim main = Ui.Window("Alice", "First Aid")
        If dated Then
            Ui.Pick(main, 0, 0)
            ' Button1 stores a completion for Alice's First Aid. The date is whatever
            ' DateTimePicker1 already holds, which SearchShowsTheRecord reads back as today in
            ' TextBox4.
            Ui.Click(main.Button1, "Yes", "Bob")
        End If
        Return main
    End Function

    Private Sub Search(main As Form1, ParamArray answers() As String)
        Ui.Pick(main, 0, 0)
        ' The answers are passed only where the search is expected to prompt, as for an undated
        ' cell or an inactive item.
        Ui.Click(main.Button16, answers)
    End Sub

    ' SEARCH, then ENTER with the given radio button, date and details.
    Private Sub Enter(main As Form1, radio As RadioButton, day As Date, details As String)
        ' The ENTER panel (GroupBox1 and Button31) appears only after a SEARCH, so every entry
        ' starts with one.
        Search(main)
        radio.Checked = True
        main.DateTimePicker1.Value = day
        main.TextBox3.Text = details
        Ui.Click(main.Button31, "OK")
    End Sub

    Private Function Cell(main As Form1) As String
        ' This is Alice's First Aid cell. A schedule appends "*" to its text and a reminder
        ' appends "<".
        Return main.ListView1.Items(0).SubItems(1).Text
    End Function

    Private Function Listed(main As Form1) As String
        ' The lines are joined with line feeds so one Contains check can look through the whole
        ' ListBox1.
        Return String.Join(vbLf, main.ListBox1.Items.Cast(Of String))
    End Function

    <Fact>
    Public Sub SearchShowsTheRecord()
        Dim main = Window()
        Search(main)
        Assert.Equal(Cell(main), main.TextBox1.Text)
        ' TextBox4 shows the completion date, which Window set to today.
        Assert.Equal(CStr(Today), main.TextBox4.Text)
        Assert.True(main.GroupBox1.Visible And main.RadioButton1.Checked)
        Assert.Equal("ENTER", main.Button31.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub ScheduleShowsInTheGridReviewAllCurrentAndSeeScheduling()
        Dim main = Window()
        Enter(main, main.RadioButton1, Today.AddDays(7), "Carol")
        Assert.Contains("has been scheduled", Ui.Shown())
        Assert.EndsWith("*", Cell(main))
        Assert.False(main.GroupBox1.Visible)
        Ui.Click(main.ReviewAllCurrentSchedulingToolStripMenuItem)
        ' The "*" added by the schedule is trimmed, so the due-by text matches the plain date.
        Assert.Contains("Alice  First Aid  due by: " & main.ListView1.Items(0).SubItems(1).Text.TrimEnd("*"c), Listed(main))
        Assert.Contains("Carol  has been scheduled for " & CStr(Today.AddDays(7)), Listed(main))
        Ui.Click(main.ReviewWithinDateRangeToolStripMenuItem)
        main.DateTimePicker2.Value = Today.AddMonths(13)
        Ui.Click(main.Button9)
        Ui.Click(main.SseeSchedulingToolStripMenuItem)
        Assert.Contains("scheduled", main.ListView6.Items(0).SubItems(1).Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub ReminderShowsInTheGridAndReviewAllCurrent()
        Dim main = Window()
        Enter(main, main.RadioButton2, Today.AddDays(7), "Dave")
        Assert.Contains("A reminder will be set", Ui.Shown())
        Assert.EndsWith("<", Cell(main))
        Ui.Click(main.ReviewAllCurrentSchedulingToolStripMenuItem)
        Assert.Contains("Alice  First Aid", Listed(main))
        Assert.Contains("Dave  " & CStr(Today.AddDays(7)), Listed(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub CommentIsKeptAsTheDetails()
        Dim main = Window()
        Enter(main, main.RadioButton3, Today, "Needs a refresher")
        ' A comment reports its own message, while the details typed are kept for the next SEARCH
        ' to show in TextBox3.
        Assert.Equal("Comment: Comment added", Ui.Shown())
        Search(main)
        Assert.Equal("Needs a refresher", main.TextBox3.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub SearchOnAScheduledCellAllowsOnlyComment()
        Dim main = Window()
        Enter(main, main.RadioButton1, Today.AddDays(7), "Carol")
        Search(main)
        ' Once a cell is scheduled, only a comment may be entered, so RadioButton3 is preselected.
        Assert.False(main.RadioButton1.Enabled Or main.RadioButton2.Enabled)
        Assert.True(main.RadioButton3.Checked)
        main.Close()
    End Sub

    <Fact>
    Public Sub DeleteClearsTheDetails()
        Dim main = Window()
        Enter(main, main.RadioButton1, Today.AddDays(7), "Carol")
        Search(main)
        ' Button27 deletes the entry. That clears the details, removes the "*" and leaves nothing
        ' for Review All Current to list.
        Ui.Click(main.Button27, "Yes")
        Assert.Equal("", main.TextBox3.Text)
        Assert.DoesNotContain("*", Cell(main))
        Ui.Click(main.ReviewAllCurrentSchedulingToolStripMenuItem, "OK")
        ' With nothing scheduled, Review All Current gives an "up to date" message instead of a
        ' list.
        Assert.Contains("up to date", Ui.Shown())
        main.Close()
    End Sub

    <Fact>
    Public Sub DoneClosesThePanel()
        Dim main = Window()
        Search(main)
        Ui.Click(main.Button24)
        Assert.False(main.GroupBox1.Visible Or main.Button31.Visible Or main.TextBox3.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub ClearAllRemovesSchedules()
        Dim main = Window()
        Enter(main, main.RadioButton1, Today.AddDays(7), "Carol")
        Ui.Click(main.ClearAllSchedulesRemindersToolStripMenuItem, "Yes")
        Assert.DoesNotContain("*", Cell(main))
        Ui.Click(main.ReviewAllCurrentSchedulingToolStripMenuItem, "OK")
        Assert.Contains("up to date", Ui.Shown())
        main.Close()
    End Sub

    <Fact>
    Public Sub NameStatusInactiveTakesTheRowOff()
        Dim main = Window()
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem, "No")
        ' An inactive name is shown in ComboBox1 with a " - " prefix and leaves the grid entirely.
        Assert.Equal(" - Alice", main.ComboBox1.Items(0))
        Assert.Equal(0, main.ListView1.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub ItemStatusInactiveHidesTheColumn()
        Dim main = Window()
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem1, "No")
        Assert.Equal(" - First Aid", main.ComboBox2.Items(0))
        ' An inactive item keeps its column but with width 0, and a SEARCH on it is refused as not
        ' active.
        Assert.Equal(0, main.ListView1.Columns(1).Width)
        Search(main, "OK")
        Assert.Contains("not active", Ui.Shown())
        main.Close()
    End Sub

    ' The same name chosen again after the placeholder came back.
    <Fact>
    Public Sub StatusTwiceOnTheSameName()
        Dim main = Window()
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem, "No")
        ' The name is picked again while it shows as " - Alice", and answering "Yes" brings its
        ' row back.
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem, "Yes")
        Assert.Equal("Alice", main.ListView1.Items(0).Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub ResetAllMakesEveryNameActive()
        Dim main = Window()
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem, "No")
        Ui.Click(main.ResetAllToolStripMenuItem)
        Assert.Equal("Alice", main.ComboBox1.Items(0))
        Assert.Equal("Alice", main.ListView1.Items(0).Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub ResetAllMakesEveryItemActive()
        Dim main = Window()
        Ui.Pick(main, 0, 0)
        Ui.Click(main.StatusToolStripMenuItem1, "No")
        Ui.Click(main.ResetAllToolStripMenuItem1)
        Assert.Equal("First Aid", main.ComboBox2.Items(0))
        Assert.NotEqual(0, main.ListView1.Columns(1).Width)
        main.Close()
    End Sub

    ' Faults mended: each used to throw.
    <Fact>
    Public Sub SearchOnACellWithNoEntryOpensThePanel()
        ' With no completion stored, the panel must still open with scheduling allowed.
        Dim main = Window(dated:=False)
        Search(main, "Yes")
        Assert.True(main.GroupBox1.Visible And main.RadioButton1.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub ReviewUpcomingSkipsANameWithNoDate()
        Dim main = Window()
        Ui.AddName(main, "Ben")
        ' Thirteen months covers Alice's due date, while Ben, added afterwards, has no date at
        ' all.
        Ui.Click(main.ReviewUpcomingScheduleToolStripMenuItem, "13")
        Assert.Contains("Alice   First Aid", Listed(main))
        Assert.DoesNotContain("Ben", Listed(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub ReviewOverdueListsASchedule_WithNoRenameSinceStart()
        Dim main = Window()
        ' The schedule date is yesterday, so the overdue review reports one new item and lists it
        ' as "was scheduled".
        Enter(main, main.RadioButton1, Today.AddDays(-1), "Carol")
        Ui.Click(main.ReviewOverdueScheduleToolStripMenuItem, "7", "OK")
        Assert.Contains("1 New item", Ui.Shown())
        Assert.Contains("Carol  was scheduled for " & CStr(Today.AddDays(-1)), Listed(main))
        main.Close()
    End Sub
End Class
