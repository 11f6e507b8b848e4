Public Class FileTests
    <Fact>
    Public Sub NewClearsNamesItemsAndGrid()
        Dim main = Ui.Window("Alice", "First Aid")
        Ui.Click(main.NewToolStripMenuItem)
        Assert.Empty(main.ComboBox1.Items)
        Assert.Empty(main.ComboBox2.Items)
        Assert.Empty(main.ListView1.Items)
        Assert.Equal(1, main.ListView1.Columns.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub NewClosesThePanelAndEmptiesTheTaskList()
        Dim main = Ui.Window("Alice", "First Aid")
        main.TextBox7.Text = "Book the room"
        Ui.Pick(main, 0, 0)
        Ui.Click(main.NewToolStripMenuItem)
        Assert.False(main.Button16.Visible Or main.Button1.Visible)
        Assert.Equal("", main.TextBox7.Text)
        main.Close()
    End Sub

    <Fact>
    Public Sub SaveThenOpenGivesBackTheRecord()
        Dim main = Ui.Window("Alice,Bob", "First Aid")
        Ui.Click(main.AddItemToolStripMenuItem1, "Manual", "No", "30", "No")
        Enter(main, 0, 0, Today.AddDays(-3))
        main.TextBox2.Text = "Team"
        main.TextBox7.Text = "Book the room" & vbCrLf & "Order kits"
        Dim opened = Reopen(main)
        Dim due = Today.AddDays(-3).AddMonths(12)
        Assert.Equal({"Alice", "Bob"}, opened.ComboBox1.Items.Cast(Of String)())
        Assert.Equal({"First Aid", "Manual"}, opened.ComboBox2.Items.Cast(Of String)())
        Assert.Equal({0, 0, 0, 0}, {opened.Namestatus(0), opened.Namestatus(1), opened.Itemstatus(0), opened.Itemstatus(1)})
        Assert.Equal({"12 Month Yes", "30 Day No"}, {opened.Validity(0) & " " & opened.Interval(0) & " " & opened.Formatdate(0), opened.Validity(1) & " " & opened.Interval(1) & " " & opened.Formatdate(1)})
        Assert.Equal({due, Today.AddDays(-3)}, {Dates(0, 0), opened.Datedone(0, 0)})
        Assert.Equal("Trainer X", opened.SchDate(0, 0))
        Dim cell = opened.ListView1.Items(0).SubItems(1)
        Assert.Equal(due.Day & "/" & due.Month & "/" & due.Year, cell.Text)
        Assert.Equal(Color.Green, cell.ForeColor)
        Assert.Equal("", opened.ListView1.Items(1).SubItems(2).Text)
        Assert.Equal("Team", opened.TextBox2.Text)
        Assert.Equal("Book the room" & vbCrLf & "Order kits", opened.TextBox7.Text)
        Assert.Equal(1, opened.Entries)
        Assert.Equal("Choose name", opened.ComboBox1.Text)
        opened.Close()
    End Sub

    <Fact>
    Public Sub ASavedInactiveNameComesBackInactive()
        Dim main = Ui.Window("Alice,Bob", "First Aid")
        Enter(main, 0, 0, Today)
        Ui.Choose(main.ComboBox1, 1)
        Ui.Click(main.StatusToolStripMenuItem, "No")
        Dim opened = Reopen(main)
        Assert.Equal(" - Bob", opened.ComboBox1.Items(1))
        Assert.Equal(1, opened.Namestatus(1))
        Assert.Equal("Alice", Assert.Single(opened.ListView1.Items.Cast(Of ListViewItem)()).Text)
        opened.Close()
    End Sub

    <Fact>
    Public Sub AScheduleOnAnOpenedRecordKeepsItsNamesInTheReview()
        Dim opened = Reopen(Ui.Window("Alice,Bob", "First Aid"))
        Ui.Pick(opened, 1, 0)
        Ui.Click(opened.Button16, "Yes")
        opened.TextBox3.Text = "Room 4"
        Ui.Click(opened.Button31, "OK")
        Ui.Click(opened.ReviewAllCurrentSchedulingToolStripMenuItem)
        Assert.StartsWith("Bob  First Aid  due by:", opened.ListBox1.Items(2))
        opened.Close()
    End Sub

    <Fact>
    Public Sub ExitAsksAndNoKeepsTheWindow()
        Dim main = Ui.MainWindow()
        Ui.Click(main.ExitToolStripMenuItem, "No")
        Assert.Contains("Have you saved all changes?", Ui.Shown())
        Assert.True(main.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub OpenColoursOverdueDueSoonAndCurrentItems()
        Dim main = Ui.MainWindow()
        Ui.Click(main.NewToolStripMenuItem)
        For Each item In {"Overdue", "Soon", "Current"}
            Ui.AddItem(main, item, 12)
        Next
        Ui.AddName(main, "Alice")
        Enter(main, 0, 0, Today.AddMonths(-13))
        Enter(main, 0, 1, Today.AddMonths(-12).AddDays(10))
        Enter(main, 0, 2, Today)
        Dim opened = Reopen(main)
        Dim row = opened.ListView1.Items(0)
        Assert.Equal({Color.Red, Color.Orange, Color.Green}, {row.SubItems(1).ForeColor, row.SubItems(2).ForeColor, row.SubItems(3).ForeColor})
        opened.Close()
    End Sub

    <Fact>
    Public Sub SaveWithNoItemRefuses()
        Dim main = Ui.Window("Alice", "")
        Ui.Click(main.SaveToolStripMenuItem, "OK")
        Assert.Equal("Enter Items: At least one item needs to be entered.", Ui.Shown())
        main.Close()
    End Sub

    ''' <summary>Enters a completion date for a name and an item with Enter / Approve.</summary>
    Private Sub Enter(main As Form1, name As Integer, item As Integer, done As Date)
        Ui.Pick(main, name, item)
        main.DateTimePicker1.Value = done
        Ui.Click(main.Button1, "Yes", "Trainer X")
    End Sub

    ''' <summary>Saves the record to a temp file, closes the window and opens the file in a new one
    ''' (whose start empties the shared Dates).</summary>
    Private Function Reopen(main As Form1) As Form1
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".rcf")
        Ui.Click(main.SaveToolStripMenuItem, file)
        main.Close()
        Dim opened = Ui.MainWindow()
        Ui.Click(opened.OpenToolStripMenuItem, file)
        IO.File.Delete(file)
        Return opened
    End Function

    ' A name or item typed into its box that is not on the list is refused as no choice is.
    <Fact>
    Public Sub ATypedNameOrItemNotOnTheListIsRefused()
        Dim opened = Reopen(Ui.Window("Alice", "First Aid"))
        opened.ComboBox1.Text = "Zed"
        opened.ComboBox2.Text = "Zed"
        Ui.Click(opened.StatusToolStripMenuItem, "OK")
        Assert.Contains("Choose a name", Ui.Shown())
        Ui.Click(opened.StatusToolStripMenuItem1, "OK")
        Assert.Contains("Choose an item", Ui.Shown())
        Assert.Equal({"Alice"}, opened.ComboBox1.Items.Cast(Of String)())
        opened.Close()
    End Sub
End Class
