' Holds one part of the main form's event handlers, covering keyword search over stored entries,
' paged printing of a list, comment saving, and several schedule-review views. Most handlers share
' form-level arrays indexed by a name index and an item index, which follow the order of the
' entries in ComboBox1 and ComboBox2. The shared counters Namec, Itemc and List act as loop
' variables and are set back to 0 when a loop ends, because the next handler assumes they start at
' 0. Dates hold the real dates, and the parallel Datess strings hold the text that is displayed
' and may carry "*" or "> " markers. The review handlers write report lines into ListBox1, and
' Button34 closes that list again.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks for one to five search terms, matches them against the Entryx texts for each row of
    ''' ListView2, and shows each match in ListView6 coloured by its Col value, while also copying
    ''' matches into Entryxx and Trainerxx for later use.
    ''' </summary>
    Private Sub Button17_Click_2(sender As Object, e As EventArgs) Handles Button17.Click

        ListView6.Visible = True
        Dim numitems As Integer
        Dim numsearch As Integer
        Dim answer(5) As String
        Dim Entrysx(1000) As String
        numitems = 0
        ' Blanks slots 0 to 999 of the three result arrays, so no matches from an earlier search
        ' remain after the new results.
        Do Until numitems = 1000


            Listeditems(numitems) = ""
            Entryxx(numitems) = ""
            Trainerxx(numitems) = ""
            numitems = numitems + 1
        Loop

        numitems = 0
        ' Val gives 0 for blank or non-numeric input, and 0, or a count outside the five terms
        ' searched, cancels the search.
        numsearch = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If numsearch < 1 Or numsearch > 5 Then
            Return
        End If
        numitems = 0
        answer(0) = ""
        answer(1) = ""
        answer(2) = ""
        answer(3) = ""
        answer(4) = ""
        Dim stat As String = "first"
        ' Collects exactly numsearch terms, and an empty reply or Cancel returns before any result
        ' is changed.
        Do Until numitems = numsearch

            answer(numitems) = InputBox("What would you like to search for?", "Search Criteria")
            If answer(numitems) = "" Then
                Return
            End If
            numitems = numitems + 1
        Loop
        numitems = 1
        ansp = answer(0)
        ansp1 = answer(1)
        ansp2 = answer(2)
        ansp3 = answer(3)
        ansp4 = answer(4)
        ' Fills the unused term slots with the last term the user gave, so the five Contains tests
        ' below only test the real terms; left empty, Contains("") is true for any text and "any"
        ' mode would match every record. Example: with 2 terms "A" and "B", slots 2 to 4 become
        ' "B".
        If numsearch = 4 Then
            ansp4 = ansp3
        End If
        If numsearch = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2
        End If
        If numsearch = 2 Then

            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1

        End If
        If numsearch = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If
        ' Keeps Button25 disabled until Button34 closes the result list.
        Button25.Enabled = False
        ansp3x = MsgBox("Do you want to search for records containing either criteria?", MsgBoxStyle.YesNo, "Search Option")



        numitems = 0
        If numsearch = 5 Then
            ' Joins the terms with two spaces into the text kept in Searching, in the order they
            ' were entered.
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If

        If numsearch = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If

        If numsearch = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2
        End If
        If numsearch = 2 Then
            ansallp = ansp & "  " & ansp1
        End If
        If numsearch = 1 Then
            ansallp = ansp

        End If

        Searching = ansallp

        ListView6.Items.Clear()
        numitems = 0

        Dim k As Integer
        Dim h As Integer
        ' The row count of ListView2 sets how many Entryx slots are tested, so Entryx must be
        ' filled at least that far; the text tested (Entryx) is separate from the text shown
        ' (Entry).
        Do Until numitems = ListView2.Items.Count

            If ansp3x = MsgBoxResult.Yes Then
                ' Yes matches a record when it contains any one of the terms, No when it contains
                ' all of them. This branch also strips the "*" and "> " markers from Entry itself
                ' before copying it, so the stored text changes for later searches.
                If Entryx(numitems).Contains(ansp) Or Entryx(numitems).Contains(ansp1) Or Entryx(numitems).Contains(ansp2) Or Entryx(numitems).Contains(ansp3) Or Entryx(numitems).Contains(ansp4) Then

                    ' h packs the matches from index 0 with no gaps, whichever records they came
                    ' from.
                    Trainerxx(h) = Trainerl(numitems)
                    Entry(numitems) = Entry(numitems).Replace("*", "")
                    Entry(numitems) = Entry(numitems).Replace("> ", "")
                    Entryxx(h) = Entry(numitems)
                    h = h + 1

                    ' A Col value other than Red, Orange or Green still gets copied into the
                    ' arrays above but adds no row to ListView6.
                    If Col(numitems) = "Red" Then
                        Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                        item1.ForeColor = Color.Red

                        item1.SubItems.Add(Trainerl(numitems))
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(1).ForeColor = Color.Black
                    Else
                        If Col(numitems) = "Orange" Then
                            Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                            item1.ForeColor = Color.Orange

                            item1.SubItems.Add(Trainerl(numitems))
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1).ForeColor = Color.Black
                        Else
                            If Col(numitems) = "Green" Then
                                Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                                item1.ForeColor = Color.Green
                                item1.SubItems.Add(Trainerl(numitems))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(1).ForeColor = Color.Black

                            End If
                        End If
                    End If


                End If
                ' k records which mode ran: 1 for "any", 4 for "all", and 0 if ListView2 had no
                ' rows.
                k = 1
            Else
                If Entryx(numitems).Contains(ansp) And Entryx(numitems).Contains(ansp1) And Entryx(numitems).Contains(ansp2) And Entryx(numitems).Contains(ansp3) And Entryx(numitems).Contains(ansp4) Then
                    ' In "all" mode, Entry is copied as it is, with its markers kept and the
                    ' stored text left unchanged.
                    Entryxx(h) = Entry(numitems)
                    Trainerxx(h) = Trainerl(numitems)
                    h = h + 1
                    If Col(numitems) = "Red" Then

                        Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                        item1.ForeColor = Color.Red

                        item1.SubItems.Add(Trainerl(numitems))
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(1).ForeColor = Color.Black
                    Else
                        If Col(numitems) = "Orange" Then

                            Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                            item1.ForeColor = Color.Orange

                            item1.SubItems.Add(Trainerl(numitems))
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1).ForeColor = Color.Black
                        Else
                            If Col(numitems) = "Green" Then

                                Dim item1 As ListViewItem = ListView6.Items.Add(Entry(numitems))
                                item1.ForeColor = Color.Green

                                item1.SubItems.Add(Trainerl(numitems))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(1).ForeColor = Color.Black

                            End If
                        End If
                    End If


                End If

                k = 4
            End If

            numitems = numitems + 1
        Loop

        numitems = 0
        TextBox9.Text = k
    End Sub
    ''' <summary>
    ''' Prints the Listeditems text as pages of 30 lines at 15-unit spacing, and keeps Linesprinted
    ''' and ReviewListPrintPageIndex across calls so each PrintPage event continues where the last
    ''' one stopped.
    ''' </summary>
    Private Sub PrintDocument6_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument6.PrintPage
        PageUnits(sender, e)


        Dim Fontstand As Font = New Font("ariel", 8, FontStyle.Regular)
        Dim Fontheading As Font = New Font("ariel", 14, FontStyle.Regular)
        Dim Fontstand1 As Font = New Font("ariel", 12, FontStyle.Regular)
        Dim Fontstand2 As Font = New Font("ariel", 10, FontStyle.Regular)
        Dim HorizontalMargin As Integer
        Dim VerticalMargin As Integer
        Dim Linepen As Pen = New Pen(Color.Aqua, 20)

        HorizontalMargin = 30
        VerticalMargin = 30


        ' The page count comes from the ListBox1 item count. Example: 65 items give Ceiling(2.17)
        ' = 3 pages, printing 0–29, 30–59, then Min(90, 65) = 65 so the last page prints 60–64.
        Pages = Math.Ceiling(ListBox1.Items.Count / 30)

        If ReviewListPrintPageIndex < Pages Then
            ' Each page prints the next 30 entries of Listeditems, continuing from Linesprinted,
            ' and the last page stops at the end of the list.
            Remainder = Math.Min(Linesprinted + 30, ListBox1.Items.Count)

        Else
            ' Reached only when the page index is already at or past Pages.
            Remainder = ListBox2.Items.Count - Linesprinted
        End If
        Do Until Linesprinted = Remainder
            e.Graphics.DrawString(Listeditems(Linesprinted).ToString, Fontstand2, Brushes.Black, HorizontalMargin, VerticalMargin)
            VerticalMargin = VerticalMargin + 15
            Linesprinted = Linesprinted + 1
        Loop




        ' ReviewListPrintPageIndex counts the pages printed in this run.
        ReviewListPrintPageIndex = ReviewListPrintPageIndex + 1
        If ReviewListPrintPageIndex < Pages Then

            e.HasMorePages = True
        Else

            ' Resetting the counters after the last page lets the next print job start again from
            ' the first line.
            e.HasMorePages = False
            ReviewListPrintPageIndex = 0
            Linesprinted = 0

        End If

    End Sub
    ''' <summary>
    ''' Saves the comment in TextBox3 under the selected name and item, records the chosen name and
    ''' item text in the schedule arrays, then puts both combos back to their prompt text and hides
    ''' the editing controls.
    ''' </summary>
    Private Sub Button32_Click_1(sender As Object, e As EventArgs)

        Button31.Visible = False
        DateTimePicker1.Visible = False
        Label3.Visible = False
        Label3.Text = "Date Completed"
        Button1.Visible = False
        Dim item1, trainer1 As Integer
        item1 = ComboBox1.SelectedIndex
        trainer1 = ComboBox2.SelectedIndex
        ' SelectedIndex of each combo gives the two array indexes, so both combos must have a
        ' selection.
        Trainer(item1, trainer1) = TextBox3.Text
        Dim ans As String = MsgBox("Comment added", MsgBoxStyle.OkOnly, "Comment")
        Button4.Visible = False
        Button7.Visible = False

        Button15.Visible = False

        Button20.Visible = False
        Button1.Visible = False
        Label3.Visible = False
        DateTimePicker1.Visible = False
        Button29.Visible = False
        Schedulename(item1, trainer1) = ComboBox1.SelectedItem
        Scheduleitem(item1, trainer1) = ComboBox2.SelectedItem
        ComboBox1.Enabled = True
        ComboBox1.Text = "Choose name"
        ComboBox2.Enabled = True
        ComboBox2.Text = "Choose item"
        Button16.Enabled = False
        Label2.Visible = False
        Label4.Visible = False

        Label6.Visible = False
        TextBox4.Visible = False
        TextBox1.Visible = False
        TextBox3.Visible = False

        Button24.Visible = False
        Button31.Visible = False
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        Button27.Visible = False
        Button1.Visible = False
        Label3.Visible = False
        Label5.Visible = False
        Button29.Visible = False
        GroupBox1.Visible = False
        RadioButton1.Visible = False
        RadioButton2.Visible = False
    End Sub
    ''' <summary>
    ''' Closes the review list opened by the menu handlers and re-enables Button25, which the search
    ''' disabled.
    ''' </summary>
    Private Sub Button34_Click(sender As Object, e As EventArgs) Handles Button34.Click
        Button25.Enabled = True
        ListBox1.Visible = False
        Button34.Visible = False
        ListBox2.Visible = False


    End Sub
    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 as a grid with one row per active name and one column per item, and
    ''' colours each date red when it is due, orange when it falls within the warning window the
    ''' user enters, and green otherwise.
    ''' </summary>
    Private Sub FormatAmberToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormatAmberToolStripMenuItem.Click
        Dim Amber As String = InputBox("Show items in Amber within how many months?")
        If Amber = "" Then
            Return
        End If
        ' The number is kept in the shared WarningMonths; blank input returns earlier with the
        ' grid left as it was.
        WarningMonths = Val(Amber)
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")
        ' Column 0 is Name, so item Itemc is in column Itemc + 1 here and in every SubItems index
        ' below.
        Do Until List = ComboBox2.Items.Count

            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items.Item(List))

            List = List + 1
        Loop
        List = 0
        ' Names with Namestatus 1 get no row, so row numbers in ListView1 may not match ComboBox1
        ' indexes.
        Do Until Namec = ComboBox1.Items.Count
            If Namestatus(Namec) = 1 Then


                Namec = Namec + 1
            Else
                Dim itmNew As ListViewItem = ListView1.Items.Add(ComboBox1.Items.Item(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    ' A Date equal to midnight of the default date counts as not set and gives an
                    ' empty cell.
                    If Not Dates(Namec, Itemc) = #12:00:00 AM# Then
                        ' A date of today or earlier is red. The colour depends only on the date,
                        ' whatever the Formatdate value.
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                itmNew.SubItems.Add(Datess(Namec, Itemc))
                                itmNew.UseItemStyleForSubItems = False
                                itmNew.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                itmNew.SubItems.Add(Datess(Namec, Itemc))
                                itmNew.UseItemStyleForSubItems = False
                                itmNew.SubItems(Itemc + 1).ForeColor = Color.Red

                            End If
                        Else
                            ' The comparisons evaluate left to right, so this reads "Today is
                            ' after the date minus WarningMonths, and before the date". Example:
                            ' with WarningMonths 2, a date 45 days ahead is orange and one 90 days
                            ' ahead is green.
                            If Today <= Dates(Namec, Itemc).AddMonths(-WarningMonths) = False And Today < Dates(Namec, Itemc) Then

                                If Formatdate(Itemc) = "Yes" Then
                                    itmNew.SubItems.Add(Datess(Namec, Itemc))
                                    itmNew.UseItemStyleForSubItems = False
                                    itmNew.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    itmNew.SubItems.Add(Datess(Namec, Itemc))
                                    itmNew.UseItemStyleForSubItems = False
                                    itmNew.SubItems(Itemc + 1).ForeColor = Color.Orange

                                End If

                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    itmNew.SubItems.Add(Datess(Namec, Itemc))
                                    itmNew.UseItemStyleForSubItems = False
                                    itmNew.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    itmNew.SubItems.Add(Datess(Namec, Itemc))
                                    itmNew.UseItemStyleForSubItems = False
                                    itmNew.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If

                            End If

                        End If
                    Else
                        ' The empty subitem keeps each later cell under its own column.
                        itmNew.SubItems.Add("")
                    End If

                    Itemc = Itemc + 1
                Loop
                Itemc = 0

                Namec = Namec + 1
            End If
        Loop
        Namec = 0

        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)


        ' Columns for items with Itemstatus 1 are kept but shrunk to width 0, so the cell indexes
        ' built above still line up.
        Do Until Itemc = ComboBox2.Items.Count

            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        Loop

        Itemc = 0
        Button4.Visible = False
        Button7.Visible = False

        Button15.Visible = False

        Button20.Visible = False
        Button1.Visible = False
        Label3.Visible = False
        DateTimePicker1.Visible = False

        ComboBox2.Text = "Choose item"

    End Sub

    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click

    End Sub

    ''' <summary>
    ''' Turns on whole-row selection while the pointer moves over the grid.
    ''' </summary>
    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
        ListView1.FullRowSelect = True
    End Sub

    ''' <summary>
    ''' Lists every scheduled entry whose date has passed. Ones from the last numn days come first
    ''' in each name's group, under a "New Entry" header, and are counted as new; older ones are
    ''' listed plainly.
    ''' </summary>
    Private Sub ReviewOverdueScheduleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReviewOverdueScheduleToolStripMenuItem.Click
        Dim numl As Integer
        Dim numn As Integer
        Dim numo As Integer

        ' Blank or non-numeric input gives 0, which leaves the recent window empty, so every
        ' overdue entry is listed as an older one.
        numn = Val(InputBox("You can check back number of days to view recently overdue items, enter how many days to check back"))
        ListBox1.ForeColor = Color.Blue

        ListBox1.Items.Clear()
        ListBox1.Items.Add("The following schedules have not been completed, or reminder date has passed.                                   " & Today)
        ListBox1.Items.Add("")
        Namec = 0
        Itemc = 0
        Do Until Namec = ComboBox1.Items.Count
            Do Until Itemc = ComboBox2.Items.Count
                If Not DateScehduledxx(Namec, Itemc) = #12:00:00 AM# Then

                    ' Both bounds are exclusive. Example: numn = 3 accepts dates after Today minus
                    ' 4 days and before Today, which is 1, 2 or 3 days ago.
                    If DateScehduledxx(Namec, Itemc) > Today.AddDays(-numn - 1) And DateScehduledxx(Namec, Itemc) < Today Then
                        ' These replacements write back into Sheddetailsx, so the stored details
                        ' keep the new wording after this report.
                        Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("Trainer and scheduling details:", "   ")
                        Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("has been", "was")
                        ' Swaps a name or item text recorded earlier for the current one from
                        ' Candidate or Check, and skips the swap when no earlier text was
                        ' recorded.
                        If Oldname(Namec) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Oldname(Namec)) Then
                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Oldname(Namec), Candidate(Namec))
                        End If
                        If Olditem(Itemc) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Olditem(Itemc)) Then
                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Olditem(Itemc), Check(Itemc))
                        End If
                        ListBox1.Items.Add("")
                        ListBox1.Items.Add("--- New Entry ---")
                        ListBox1.Items.Add(Sheddetailsx(Namec, Itemc))

                        ListBox1.Items.Add("")


                        numl = numl + 1
                        ' ForeColor applies to the whole list, so one recent entry turns every
                        ' line orange.
                        ListBox1.ForeColor = Color.Orange

                        numo = numo + 1
                    Else

                        ' Dates of today or later are not listed.
                        If DateScehduledxx(Namec, Itemc) < Today Then
                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("Trainer and scheduling details:", "   ")
                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("has been", "was")
                            If Oldname(Namec) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Oldname(Namec)) Then
                                Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Oldname(Namec), Candidate(Namec))
                            End If
                            If Olditem(Itemc) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Olditem(Itemc)) Then
                                Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Olditem(Itemc), Check(Itemc))
                            End If

                            ListBox1.Items.Add(Sheddetailsx(Namec, Itemc))
                            numo = numo + 1
                        Else
                        End If
                    End If
                Else

                End If
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Namec = Namec + 1
        Loop
        Namec = 0
        ' numo counts both kinds of entries and decides whether the list is shown at all.
        If numo > 0 Then
            ListBox1.Visible = True
            Button34.Visible = True
        Else
            MsgBox("All schueduling is up to date.", MsgBoxStyle.OkOnly, "Scheduling")
            ListBox1.Visible = False
            Button34.Visible = False
        End If
        ' Only the recent entries in numl are reported as newly added.
        If numl > 0 Then
            If numl = 1 Then
                MsgBox(numl & " New item has been added", MsgBoxStyle.OkOnly, "New Item To Monitor")
            Else


                MsgBox(numl & " New items have been added", MsgBoxStyle.OkOnly, "New Items To Monitor")
            End If
        End If
        TextBox6.Text = DateScehduledxx(18, 14)
    End Sub

    Private Sub TaskListToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TaskListToolStripMenuItem.Click
        TextBox7.Visible = True
        Button33.Visible = True
        Label7.Visible = True
    End Sub
    ''' <summary>
    ''' Hides the task editor and stores its text in Tasks.
    ''' </summary>
    Private Sub Button33_Click(sender As Object, e As EventArgs) Handles Button33.Click
        TextBox7.Visible = False
        Button33.Visible = False
        Tasks = TextBox7.Text
        Label7.Visible = False
    End Sub
    Private Sub ListBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles ListView1.ItemCheck

    End Sub

    Private Sub ListView1_ItemChecked(sender As Object, e As ItemCheckedEventArgs) Handles ListView1.ItemChecked

    End Sub

    ''' <summary>
    ''' HitTest finds the cell under the click and reads its text.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Dim C As ListViewHitTestInfo = ListView1.HitTest(e.Location)

        Dim CellData As String = C.SubItem.Text
    End Sub

    ''' <summary>
    ''' Lists, in red, every name and item pair whose date is strictly before today, with the date
    ''' text and the trainer comment.
    ''' </summary>
    Private Sub ReviewExpiredItemsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReviewExpiredItemsToolStripMenuItem.Click
        Dim numn As Integer
        ListBox1.ForeColor = Color.Red
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Expired items with expiry dates, and any training scheduled                              " & Today)
        ListBox1.Items.Add("")
        ' A local copy holds the cleaned date text, so the shared Datess strings are read but
        ' never changed here.
        Dim tras(1000, 1000) As Object


        Namec = 0
        Itemc = 0
        Do Until Namec = ComboBox1.Items.Count
            Do Until Itemc = ComboBox2.Items.Count
                If Not Dates(Namec, Itemc) = #12:00:00 AM# Then

                    ' A date equal to today is not yet expired here, though the amber grid shows
                    ' it red.
                    If Dates(Namec, Itemc) < Today Then

                        tras(Namec, Itemc) = Datess(Namec, Itemc)
                        If Datess(Namec, Itemc).Contains("*") Then
                            tras(Namec, Itemc) = tras(Namec, Itemc).Replace("*", " ")

                        End If

                        If Datess(Namec, Itemc).Contains("> ") Then
                            tras(Namec, Itemc) = tras(Namec, Itemc).Replace("> ", " ")
                        End If
                        ' Each line reads as name, item (Check), date text with markers turned
                        ' into spaces, then the Trainer comment.
                        ListBox1.Items.Add(ComboBox1.Items(Namec) & "   " & Check(Itemc) & "   " & "   " & tras(Namec, Itemc) & "   " & Trainer(Namec, Itemc))
                        numn = numn + 1
                    Else

                    End If
                Else
                End If
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Namec = Namec + 1

        Loop
        Namec = 0

        If numn > 0 Then
            ListBox1.Visible = True
            Button34.Visible = True
        Else
            MsgBox("All schueduling is up to date.", MsgBoxStyle.OkOnly, "Scheduling")
            ListBox1.Visible = False
            Button34.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Lists each active name and item whose date falls within the next numn months, leaving out
    ''' entries whose date text carries a "*" or "&gt; " marker.
    ''' </summary>
    Private Sub ReviewUpcomingScheduleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReviewUpcomingScheduleToolStripMenuItem.Click
        Dim numn As Integer
        Dim numl As Integer

        Dim units As String
        ListBox1.ForeColor = Color.Black
        ListBox1.Items.Clear()
        numn = Val(InputBox("Look ahead how many months?", "Schedule Ahead"))
        ' Blank, Cancel or 0 returns without a report, and only values above 1 take the plural
        ' unit.
        If Not numn = 0 Then
            If numn > 1 Then
                units = "months"
            Else
                units = "month"
            End If
        Else
            Return
        End If
        ListBox1.Items.Add("The following items need to be scheduled, or reminders set, within " & numn & " " & units & "                         " & Today)
        ListBox1.Items.Add("")
        Namec = 0
        Itemc = 0
        Do Until Namec = ComboBox1.Items.Count
            ' Names with Namestatus 1 and items with Itemstatus 1 are passed over, and each path
            ' moves its counter on once so the loops still end.
            If Namestatus(Namec) = 1 Then

                Namec = Namec + 1
            Else


                Do Until Itemc = ComboBox2.Items.Count
                    If Itemstatus(Itemc) = 1 Then
                        Itemc = Itemc + 1

                    Else

                        ' Appending "" turns a Nothing entry into an empty string, so Contains can
                        ' run on date slots that were never set.
                        If Not (Datess(Namec, Itemc) & "").Contains("*") Then
                            If Not (Datess(Namec, Itemc) & "").Contains("> ") Then

                                If Not Dates(Namec, Itemc) = #12:00:00 AM# Then
                                    ' Includes dates from today up to numn months ahead. Example:
                                    ' numn = 3 lists a date 2 months away and one due today, but
                                    ' not one 4 months away or one already past.
                                    If Today > Dates(Namec, Itemc).AddMonths(-numn) = True And Today <= Dates(Namec, Itemc) Then

                                        ListBox1.Items.Add(ComboBox1.Items(Namec) & "   " & Check(Itemc) & "   " & "   " & Datess(Namec, Itemc) & "   " & Trainer(Namec, Itemc))
                                        numl = numl + 1
                                    End If

                                End If
                            End If
                        End If

                        ' Moves on once per active item, matching the increment in the skip branch
                        ' above.
                        Itemc = Itemc + 1
                    End If


                Loop
                Itemc = 0

                Namec = Namec + 1
            End If

        Loop
        Namec = 0
        If numl > 0 Then
            ListBox1.Visible = True
            Button34.Visible = True
        Else
            MsgBox("All schueduling is up to date.", MsgBoxStyle.OkOnly, "Scheduling")
            ListBox1.Visible = False
            Button34.Visible = False
        End If
    End Sub

End Class
