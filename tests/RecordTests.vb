' Names, items and date entry in the main window, driven as a user drives Form1.
Public Class RecordTests
    ''' <summary>
    ''' Checked to be absent, so the program runs as the evaluation version with its entry limit.
    ''' </summary>
    Private Const Licence As String = "C:\Users\Public\Rep.plg"

    ''' <summary>Enter / Approve with this completion date, confirmed, with any answers between the
    ''' confirmation and the training details.</summary>
    Private Sub Enter(main As Form1, name As Integer, item As Integer, done As Date, ParamArray between() As String)
        Ui.Pick(main, name, item)
        main.DateTimePicker1.Value = done
        ' The first prompt confirms the date, optional answers come next, and the trainer's
        ' details come last.
        Dim answers As New List(Of String) From {"Yes"}
        answers.AddRange(between)
        answers.Add("Trainer X")
        Ui.Click(main.Button1, answers.ToArray())
    End Sub

    Private Function Cell(main As Form1, row As Integer, item As Integer) As String
        ' Column 0 holds the name, so item i is in sub-item i + 1.
        Return main.ListView1.Items(row).SubItems(item + 1).Text
    End Function

    ' ---- Edit Name ----

    <Fact>
    Public Sub RenameNameKeepsItsDates()
        Dim main = Ui.Window("Alice,Bob", "First Aid")
        ' First Aid has a 12-month validity, so 10 March 2025 gives a due date shown as 10/3/2026
        ' (day/month/year).
        Enter(main, 1, 0, #3/10/2025#)
        Ui.Click(main.EditNameToolStripMenuItem1)
        ' Renames the name last picked, Bob, which is row 1.
        Ui.Click(main.Button14, "Robert")
        Assert.Equal({"Alice", "Robert"}, main.ComboBox1.Items.Cast(Of String)())
        Assert.Equal("Robert", main.ListView1.Items(1).Text)
        Assert.Equal("10/3/2026", Cell(main, 1, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub InsertNameGoesBeforeTheChosenName()
        Dim main = Ui.Window("Alice,Bob", "First Aid")
        Enter(main, 1, 0, #3/10/2025#)
        Ui.Click(main.EditNameToolStripMenuItem1)
        ' Carol goes in at row 1 with no dates, and Bob moves to row 2 with his date.
        Ui.Click(main.Button6, "Carol")
        Assert.Equal({"Alice", "Carol", "Bob"}, main.ComboBox1.Items.Cast(Of String)())
        Assert.Equal("", Cell(main, 1, 0))
        Assert.Equal("Bob", main.ListView1.Items(2).Text)
        Assert.Equal("10/3/2026", Cell(main, 2, 0))
        main.Close()
    End Sub

    ' Also the fault: under Mono RemoveAt raised SelectedIndexChanged(-1) and the shift never ran.
    <Fact>
    Public Sub RemoveNameTakesItsRowAndMovesTheOthers()
        Dim main = Ui.Window("Alice,Bob,Carol", "First Aid")
        Enter(main, 1, 0, #3/10/2025#)
        Ui.Choose(main.ComboBox1, 0)
        Ui.Click(main.EditNameToolStripMenuItem1)
        ' With Alice removed, Bob moves up to row 0 with his date, and Carol's row is blank.
        Ui.Click(main.Button3, "Yes")
        Assert.Equal({"Bob", "Carol"}, main.ComboBox1.Items.Cast(Of String)())
        Assert.Equal(2, main.ListView1.Items.Count)
        Assert.Equal("10/3/2026", Cell(main, 0, 0))
        Assert.Equal("", Cell(main, 1, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub CancelEditNameHidesItsButtons()
        Dim main = Ui.Window("Alice", "")
        Ui.Click(main.EditNameToolStripMenuItem1)
        Assert.True(main.Button3.Visible)
        Ui.Click(main.Button19)
        ' Button19 is the cancel button; it must hide all four edit buttons.
        Assert.False(main.Button14.Visible Or main.Button3.Visible Or main.Button6.Visible Or main.Button19.Visible)
        main.Close()
    End Sub

    ' ---- Edit Item ----

    ' Also the fault: under Mono RemoveAt raised SelectedIndexChanged(-1), which indexed Validity with -1.
    <Fact>
    Public Sub RenameItemKeepsItsDates()
        Dim main = Ui.Window("Alice", "First Aid,CPR")
        Enter(main, 0, 1, #3/10/2025#)
        Ui.Click(main.EditItemToolStripMenuItem1)
        ' Renames CPR, the item last picked. Columns start after the name column, so item 1 is
        ' column 2.
        Ui.Click(main.Button15, "Fire Safety")
        Assert.Equal({"First Aid", "Fire Safety"}, main.ComboBox2.Items.Cast(Of String)())
        Assert.Equal("Fire Safety", main.ListView1.Columns(2).Text)
        Assert.Equal("10/3/2026", Cell(main, 0, 1))
        main.Close()
    End Sub

    <Fact>
    Public Sub InsertItemGoesBeforeTheChosenItem()
        Dim main = Ui.Window("Alice", "First Aid")
        Enter(main, 0, 0, #3/10/2025#)
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(main.EditItemToolStripMenuItem1)
        ' Prompts in order: item name, a yes/no choice, the validity, then another yes/no. Here
        ' they give a 30-day item whose format is "No".
        Ui.Click(main.Button7, "CPR", "No", "30", "No")
        Assert.Equal({"CPR", "First Aid"}, main.ComboBox2.Items.Cast(Of String)())
        Assert.Equal("CPR", main.ListView1.Columns(1).Text)
        Assert.Equal({30, 12}, {main.Validity(0), main.Validity(1)})
        Assert.Equal({"No", "Yes", "day", "Month"}, {main.Formatdate(0), main.Formatdate(1), main.Interval(0), main.Interval(1)})
        Assert.Equal("", Cell(main, 0, 0))
        ' First Aid's date moves into column 2 along with its item, and the new CPR column is
        ' empty.
        Assert.Equal("10/3/2026", Cell(main, 0, 1))
        main.Close()
    End Sub

    ' Also the fault: under Mono RemoveAt raised SelectedIndexChanged(-1), which indexed Validity with -1.
    <Fact>
    Public Sub RemoveItemTakesItsColumnAndMovesTheOthers()
        Dim main = Ui.Window("Alice", "First Aid,CPR")
        ' Adds a third item, so that a removal has two columns to move.
        Ui.Click(main.AddItemToolStripMenuItem1, "Fire", "No", "30", "No")
        Enter(main, 0, 1, #3/10/2025#)
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(main.EditItemToolStripMenuItem1)
        Ui.Click(main.Button4, "Yes")
        Assert.Equal({"CPR", "Fire"}, main.ComboBox2.Items.Cast(Of String)())
        Assert.Equal("CPR", main.ListView1.Columns(1).Text)
        ' CPR's date moves from item 1 to item 0, and the validities shift with their items.
        Assert.Equal("10/3/2026", Cell(main, 0, 0))
        Assert.Equal({12, 30}, {main.Validity(0), main.Validity(1)})
        main.Close()
    End Sub

    <Fact>
    Public Sub CancelEditItemHidesItsButtons()
        Dim main = Ui.Window("", "First Aid")
        Ui.Click(main.EditItemToolStripMenuItem1)
        Assert.True(main.Button4.Visible)
        Ui.Click(main.Button20)
        Assert.False(main.Button15.Visible Or main.Button4.Visible Or main.Button7.Visible Or main.Button20.Visible)
        main.Close()
    End Sub

    ' SEARCH needs a chosen name and item; after a rename or a remove the boxes ask for a new choice.
    <Fact>
    Public Sub RenameAndRemoveHideSearch()
        Dim main = Ui.Window("Alice,Bob", "First Aid,CPR")
        Ui.Pick(main, 0, 0)
        ' Button16 is shown once both a name and an item are chosen.
        Assert.True(main.Button16.Visible)
        Ui.Click(main.EditNameToolStripMenuItem1)
        Ui.Click(main.Button14, "Robert")
        Assert.False(main.Button16.Visible)
        Ui.Pick(main, 0, 0)
        Ui.Click(main.EditItemToolStripMenuItem1)
        Ui.Click(main.Button4, "Yes")
        Assert.False(main.Button16.Visible)
        main.Close()
    End Sub

    ' ---- Date entry ----

    <Fact>
    Public Sub EnterComputesTheDueDateFromValidityAndFormat()
        Dim main = Ui.Window("Alice", "First Aid")
        ' A 30-day item with the "No" format, as in the insert test.
        Ui.Click(main.AddItemToolStripMenuItem1, "Fire", "No", "30", "No")
        Enter(main, 0, 0, #3/10/2025#)
        ' Dates holds the due date and Datedone the completion date; the trainer answer goes into
        ' SchDate.
        Assert.Equal(#3/10/2026#, Module1.Dates(0, 0))
        Assert.Equal(#3/10/2025#, main.Datedone(0, 0).Date)
        Assert.Equal("Trainer X", main.SchDate(0, 0))
        Enter(main, 0, 1, #3/10/2025#)
        ' 30 days from 10 March 2025 is 9 April. The stored due date is the last day of that
        ' month, 30 April, and the cell shows only "4/2025".
        Assert.Equal(#4/30/2025#, Module1.Dates(0, 1))
        Assert.Equal({"10/3/2026", "4/2025"}, {Cell(main, 0, 0), Cell(main, 0, 1)})
        ' Each confirmed entry adds one to Entries.
        Assert.Equal(2, main.Entries)
        main.Close()
    End Sub

    <Fact>
    Public Sub EarlyCompletionAsksWhichDateToRenewFrom()
        Dim main = Ui.Window("Alice", "First Aid,CPR")
        Enter(main, 0, 0, #3/10/2025#)
        ' 10 January 2026 is before the 10 March 2026 due date, so an extra question is asked.
        ' "Yes" renews 12 months from the old due date, giving 10 March 2027.
        Enter(main, 0, 0, #1/10/2026#, "Yes")
        Assert.Contains("Enter 12 Months from previously entered due date: 10/3/2026 ?", Ui.Shown())
        Assert.Equal(#3/10/2027#, Module1.Dates(0, 0))
        ' "No" renews from the completion date instead: 10 February 2026 plus 12 months is 10
        ' February 2027.
        Enter(main, 0, 0, #2/10/2026#, "No")
        Assert.Equal(#2/10/2027#, Module1.Dates(0, 0))
        Assert.Equal("10/2/2027", Cell(main, 0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub InitialDateEntrySetsTheDueDateOnly()
        Dim main = Ui.Window("Alice", "First Aid")
        Ui.Pick(main, 0, 0)
        Ui.Click(main.InitialDateEntryToolStripMenuItem)
        main.DateTimePicker1.Value = #6/15/2026#
        ' Button39 stores the due date as entered; no completion date is recorded, so Datedone
        ' stays at Date.MinValue.
        Ui.Click(main.Button39, "Yes")
        Assert.Equal(#6/15/2026#, Module1.Dates(0, 0))
        Assert.Equal(Date.MinValue, main.Datedone(0, 0))
        Assert.Equal("15/6/2026", Cell(main, 0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub ModifyDateEntryStoresBothDatesAndDeleteClearsThem()
        Dim main = Ui.Window("Alice", "First Aid")
        Ui.Pick(main, 0, 0)
        Ui.Click(main.AllowInitialDateEntryToolStripMenuItem)
        main.DateTimePicker1.Value = #2/1/2025#
        ' The second picker follows the first by the item's 12-month validity.
        Assert.Equal(#2/1/2026#, main.DateTimePicker2.Value.Date)
        Ui.Click(main.Button29, "Trainer X")
        Assert.Equal(#2/1/2025#, main.Datedone(0, 0).Date)
        Assert.Equal("1/2/2026", Cell(main, 0, 0))
        ' The item is chosen again before deleting; otherwise the delete refuses and asks for a
        ' selection, as the last test shows.
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(main.Button27, "Yes")
        Assert.Equal(Date.MinValue, Module1.Dates(0, 0))
        Assert.Equal("", Cell(main, 0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub AllowNormalDateEntryGoesBackToCompletionDates()
        Dim main = Ui.Window("Alice", "First Aid")
        Ui.Pick(main, 0, 0)
        Ui.Click(main.InitialDateEntryToolStripMenuItem)
        ' Going back to normal entry hides the initial-entry button, and Button1 then takes
        ' completion dates again.
        Ui.Click(main.AllowNormalDateEntryToolStripMenuItem)
        Assert.False(main.Button39.Visible)
        main.DateTimePicker1.Value = #3/10/2025#
        Ui.Click(main.Button1, "Yes", "Trainer X")
        Assert.Equal("10/3/2026", Cell(main, 0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub ChangeValidityRecomputesDueDates()
        Dim main = Ui.Window("Alice", "First Aid,CPR")
        Enter(main, 0, 0, #3/10/2025#)
        Ui.Pick(main, 0, 0)
        ' "OK" dismisses a message and "6" is the new validity. 10 March 2025 plus 6 months is 10
        ' September 2025.
        Ui.Click(main.ChangeValidityPeriodToolStripMenuItem, "OK", "6")
        Assert.Equal("10/9/2025", Cell(main, 0, 0))
        Ui.Pick(main, 0, 0)
        ' A validity of 0 is refused: the validity stays 6 and the due date is not recomputed.
        Ui.Click(main.ChangeValidityPeriodToolStripMenuItem, "OK", "0")
        Assert.Equal(6, main.Validity(0))
        Assert.Equal(#9/10/2025#, Module1.Dates(0, 0))
        main.Close()
    End Sub

    ' ---- Licence and trial (evaluation version only) ----

    <Fact>
    Public Sub EvaluationStopsEntriesAfterTheEleventh()
        Assert.False(IO.File.Exists(Licence))
        Dim main = Ui.Window("Alice", "First Aid,CPR")
        Ui.Pick(main, 0, 0)
        Ui.Click(main.InitialDateEntryToolStripMenuItem)
        For k = 1 To 11
            ' Alternates between the two items (k Mod 2 gives 1, 0, 1, …), so no cell is entered
            ' twice in a row.
            Ui.Choose(main.ComboBox2, k Mod 2)
            ' Only the eleventh entry raises the limit message, which needs the extra "OK".
            Ui.Click(main.Button39, If(k = 11, {"Yes", "OK"}, {"Yes"}))
        Next
        Assert.Contains("Entry Limit Reached", Ui.Shown())
        ' Once the limit is reached, all three entry buttons are disabled.
        Assert.False(main.Button1.Enabled Or main.Button29.Enabled Or main.Button39.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub UnlockRefusesAWrongCode()
        Dim main = Ui.MainWindow()
        ' Answers: dismiss the message showing the code number, enter the wrong code "1", then
        ' dismiss the refusal.
        Ui.Click(main.UnlockToolStripMenuItem, "OK", "1", "OK")
        Assert.Contains("Record this code number: " & main.Code1, Ui.Shown())
        Assert.Contains("Incorrect Code", Ui.Shown())
        ' A refused code must not create the licence file.
        Assert.False(IO.File.Exists(Licence))
        main.Close()
    End Sub

    ' ---- Faults mended ----

    <Fact>
    Public Sub AddAfterRemoveStartsEmpty()
        Dim main = Ui.Window("Alice,Bob", "First Aid,CPR")
        Enter(main, 1, 1, #3/10/2025#)
        Enter(main, 0, 1, #3/10/2025#)
        Ui.Choose(main.ComboBox1, 1)
        Ui.Click(main.EditNameToolStripMenuItem1)
        Ui.Click(main.Button3, "Yes")
        ' Carol takes Bob's old row 1, and must not inherit his CPR date.
        Ui.AddName(main, "Carol")
        Assert.Equal("", Cell(main, 1, 1))
        Ui.Pick(main, 0, 1)
        Ui.Click(main.EditItemToolStripMenuItem1)
        Ui.Click(main.Button4, "Yes")
        ' Fire takes CPR's old column 1, and Alice's old CPR date must not show in it.
        Ui.AddItem(main, "Fire", 12)
        Assert.Equal("", Cell(main, 0, 1))
        main.Close()
    End Sub

    <Fact>
    Public Sub InsertNameStartsAnEmptyActiveRow()
        Dim main = Ui.Window("Bob,Alice", "First Aid")
        Enter(main, 0, 0, #3/10/2025#)
        Ui.Click(main.StatusToolStripMenuItem, "No")
        Ui.Click(main.EditNameToolStripMenuItem1)
        ' Carol is inserted before Bob, the name picked by the entry, so she becomes row 0.
        Ui.Click(main.Button6, "Carol")
        Assert.Equal("Carol", main.ListView1.Items(0).Text)
        ' The concatenation is empty only if all three of Carol's stores for item 0 are empty.
        Assert.Equal("", main.Datess(0, 0) & main.SchDate(0, 0) & main.Trainer(0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub InsertItemStartsAnEmptyColumn()
        Dim main = Ui.Window("Alice", "First Aid")
        Enter(main, 0, 0, #3/10/2025#)
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(main.EditItemToolStripMenuItem1)
        ' The new CPR column at index 0 must start with no date, schedule or trainer.
        Ui.Click(main.Button7, "CPR", "Yes", "12", "Yes")
        Assert.Equal("", main.Datess(0, 0) & main.SchDate(0, 0) & main.Trainer(0, 0))
        main.Close()
    End Sub

    ' ---- Harmless mistakes ----

    <Fact>
    Public Sub EntryWithoutNameOrItemIsRefused()
        Dim main = Ui.Window("Alice", "First Aid")
        ' With no name or item picked, the click only shows a message, which "OK" dismisses.
        Ui.Click(main.AllowNormalDateEntryToolStripMenuItem, "OK")
        Assert.Contains("Choose a name and item", Ui.Shown())
        Ui.Pick(main, 0, 0)
        Ui.Click(main.InitialDateEntryToolStripMenuItem)
        Ui.Click(main.Button39, "Yes")
        ' After an entry the item box is back on its prompt, so a second click must ask for an
        ' item and leave Entries at 1.
        Ui.Click(main.Button39, "OK")
        Assert.Contains("Choose an item from the drop down list", Ui.Shown())
        Assert.Equal(1, main.Entries)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddNameWithAnEmptyAnswerAddsNothing()
        Dim main = Ui.Window("Alice", "")
        ' An empty answer must leave the name list at its one name.
        Ui.AddName(main, "")
        Assert.Equal(1, main.ComboBox1.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub LateCompletionRenewsFromTheCompletionDate()
        Dim main = Ui.Window("Alice", "First Aid")
        Enter(main, 0, 0, #3/10/2025#)
        ' 1 December 2026 is after the 10 March 2026 due date, so no question is asked and the
        ' renewal counts from completion: 1 December 2027.
        Enter(main, 0, 0, #12/1/2026#)
        Assert.Equal(#12/1/2027#, Module1.Dates(0, 0))
        Assert.Equal("1/12/2027", Cell(main, 0, 0))
        main.Close()
    End Sub

    <Fact>
    Public Sub ATypedNameOrItemOffersNoEntryUntilOneIsChosen()
        Dim main = Ui.Window("Alice", "First Aid")
        ' Typed text is not a choice from the list, so choosing the other box must not show the
        ' enter button.
        main.ComboBox2.Text = "First"
        Ui.Choose(main.ComboBox1, 0)
        Assert.False(main.Button1.Visible)
        main.Close()
        main = Ui.Window("Alice", "First Aid")
        main.ComboBox1.Text = "Ali"
        Ui.Choose(main.ComboBox2, 0)
        Assert.False(main.Button1.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub SelectingAGridRowIsHarmless()
        Dim main = Ui.Window("Alice,Bob", "First Aid")
        ' Selecting row 1 must raise no error and leave the row selected.
        Ui.Run(Sub() main.ListView1.Items(1).Selected = True)
        Assert.True(main.ListView1.Items(1).Selected)
        main.Close()
    End Sub

    <Fact>
    Public Sub InsertedNameAndItemPrintUnderTheirOwnNames()
        Dim main = Ui.Window("Alice,Bob,Dave", "First Aid,CPR")
        Enter(main, 0, 0, #3/10/2025#)
        Enter(main, 1, 1, #3/10/2025#)
        Ui.Choose(main.ComboBox1, 0)
        Ui.Click(main.EditNameToolStripMenuItem1)
        ' Carol is inserted before Alice, the name the first entry picked, so she becomes row 0.
        Ui.Click(main.Button6, "Carol")
        Ui.Pick(main, 1, 0)
        Ui.Printed(main.PrintDocument13, main.ReviewNameDueDatesByItemToolStripMenuItem, "Yes")
        ' Entry is expected to hold the printed names in order, starting with the inserted Carol.
        Assert.Equal({"Carol", "Alice", "Bob", "Dave"}, main.Entry.Take(4))
        Ui.Click(main.Button35)
        Ui.Choose(main.ComboBox2, 0)
        Ui.Click(main.EditItemToolStripMenuItem1)
        ' Gas is inserted before First Aid, and the printed licence copy below must list it first.
        Ui.Click(main.Button7, "Gas", "Yes", "12", "Yes")
        Enter(main, 1, 0, #3/10/2025#)
        Ui.Pick(main, 1, 0)
        Ui.Printed(main.PrintDocument4, main.PrintLicenseCopyToolStripMenuItem, "Yes")
        Assert.Equal({"Gas", "First Aid"}, main.Entry.Take(2))
        main.Close()
    End Sub

    ' Delete with the item box back on its prompt went on to a cell the user no longer saw chosen (index -1 on Windows).
    <Fact>
    Public Sub DeleteWithTheItemBoxOnItsPromptAsksForASelection()
        Dim main = Ui.Window("Alice", "First Aid")
        Ui.Pick(main, 0, 0)
        Ui.Click(main.AllowInitialDateEntryToolStripMenuItem)
        main.DateTimePicker1.Value = #2/1/2025#
        Ui.Click(main.Button29, "Trainer X")
        ' After Button29, the item box is back on its prompt, so Delete asks for a selection and
        ' the stored date survives.
        Ui.Click(main.Button27, "OK")
        Assert.Contains("Make a selection", Ui.Shown())
        Assert.Equal("1/2/2026", Cell(main, 0, 0))
        main.Close()
    End Sub
End Class
