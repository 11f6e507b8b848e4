' Handles two actions on the main form: a text search over recorded or scheduled entries, and
' saving one completed training item for one name. The search reads up to five terms and an
' any/all choice into shared fields (ansp to ansp4, ansp3x, ansallp, Searching, Dateprint). It
' then fills ListBox1 from Entry, Entryx or the Sheddetailsx grid, chosen by Searchlist and the
' scheduling answer. Saving writes the name and item picked in ComboBox1 and ComboBox2 into the
' shared per-name, per-item arrays, then rebuilds ListView1 with one column per item and each date
' coloured by due status. The shared counters Namec, Itemc and List are set back to 0 after each
' loop, which the next loop over them relies on.
Partial Public Class Form1
    Inherits Form

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click

        ListBox1.ForeColor = Color.Blue
        Dim i, s As Integer
        ' Arrym collects the typed terms in slots 0 to 4. dx holds a display copy of each entry
        ' that is built at the same index as the entry being tested.
        Dim Arrym(5) As String
        Dim dx(1000) As String

        ' Val returns 0 for blank or non-numeric input, so cancelling the box ends the search
        ' here, as does a count outside 1 to 5.
        s = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If s < 1 Or s > 5 Then
            Exit Sub
        End If

        i = 0
        ' Slots past s stay empty here until the padding further down replaces them.
        Arrym(0) = ""
        Arrym(1) = ""
        Arrym(2) = ""
        Arrym(3) = ""
        Arrym(4) = ""
        ' Exactly s terms are read. A blank or cancelled box leaves the handler before Button25 is
        ' disabled and before any shared search field is written.
        Do Until i = s
            Arrym(i) = InputBox("What would you like to search for?", "Search First Criteria")

            If Arrym(i) = "" Then
                Exit Sub
            Else
            End If

            i = i + 1
        Loop

        i = 1
        ansp = Arrym(0)
        ansp1 = Arrym(1)
        ansp2 = Arrym(2)
        ansp3 = Arrym(3)
        ansp4 = Arrym(4)

        ' Unused term slots are filled with the last real term so every Contains test below still
        ' sees five terms without changing the result. For example, s = 2 with A and B gives B, B,
        ' B in slots 2 to 4. An empty slot would make String.Contains return True for every entry,
        ' so an any-term search would match everything.
        If s = 4 Then
            ansp4 = ansp3
        End If

        If s = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2
        End If

        If s = 2 Then
            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If

        If s = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If


        Button25.Enabled = False

        ' ansp3x is read by all three matching loops below: Yes means any term matches, No means
        ' all terms must match.
        ansp3x = MsgBox("Do you want to search for records containing either criteria?", MsgBoxStyle.YesNo, "Search Option")

        i = 0


        ' ansallp joins only the s terms actually typed, separated by two spaces, and is used in
        ' the list header and copied to Searching.
        If s = 5 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If

        If s = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If

        If s = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2
        End If

        If s = 2 Then
            ansallp = ansp & "  " & ansp1
        End If

        If s = 1 Then
            ansallp = ansp
        End If

        Searching = ansallp

        ' The scheduling question is asked only outside Past mode, so in Past mode Scheduled keeps
        ' whatever value it already had. The Past branch below does not read it.
        If Searchlist <> "Past" Then
            Scheduled = MsgBox("Do you want to review scheduling for this period?", MsgBoxStyle.YesNo, "Scheduling")

            If Scheduled = vbYes Then
                ListBox1.Items.Clear()
                ListBox1.ForeColor = Color.Black
                ' Each date is written as day/month/year from DatePart without zero padding, so
                ' day 5 of month 3 shows as 5/3/ followed by the year. Today's date is appended
                ' after the range.
                ListBox1.Items.Add("Schedule candidate, ID, item and due date with trainer and details from  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value) & "                     " & Today)
                ListBox1.Items.Add("")
            Else
                ListBox1.Items.Clear()
                ListBox1.ForeColor = Color.Black
                ListBox1.Items.Add("Searches for " & ansallp & " " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value))
                ListBox1.Items.Add("")
            End If
        End If

        ' Dateprint stores the same range text without a heading, in a shared field for use
        ' elsewhere.
        Dateprint = DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value)

        If Searchlist = "Past" Then
            ListBox1.Items.Clear()
            ListBox1.Items.Add("Searches for completed  " & ansallp & " " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value))
            ListBox1.Items.Add("")

            ' The loop runs once per row of ListView4 while reading Entry(i), so Entry must hold
            ' at least that many entries. i advances in both branches, and it is set back to 0
            ' afterwards.
            While i <> ListView4.Items.Count
                ' The displayed copy has asterisks and "> " removed, but the match is tested on
                ' the raw Entry(i), so a term containing those characters can still match.
                dx(i) = Entry(i)
                dx(i) = dx(i).Replace("*", "")
                dx(i) = dx(i).Replace("> ", "")

                ' Yes to the earlier prompt keeps a record that matches any
                ' term, and No keeps only records containing every term.
                If ansp3x = MsgBoxResult.Yes Then
                    If Entry(i).Contains(ansp) Or Entry(i).Contains(ansp1) Or Entry(i).Contains(ansp2) Or Entry(i).Contains(ansp3) Or Entry(i).Contains(ansp4) Then
                        ListBox1.Items.Add(dx(i))
                    Else
                    End If
                    i = i + 1
                Else
                    If Entry(i).Contains(ansp) And Entry(i).Contains(ansp1) And Entry(i).Contains(ansp2) And Entry(i).Contains(ansp3) And Entry(i).Contains(ansp4) Then
                        ListBox1.Items.Add(dx(i))
                    Else
                    End If
                    i = i + 1

                End If

            End While
            i = 0


            ListBox1.Visible = True
            ' Only the Past search also brings ListView4 into view.
            ListView4.Visible = True
            Button34.Visible = True
        Else
            If Scheduled = vbYes Then
                ' Namec walks the names and Itemc the items, so every name-item cell of the
                ' schedule grid is visited once. n counts the lines added and starts at 0 as a
                ' fresh local.
                Namec = 0
                Itemc = 0
                Dim n As Integer

                Do Until Namec = ComboBox1.Items.Count
                    Do Until Itemc = ComboBox2.Items.Count

                        ' "12:00:00 AM" is the value Button29 writes when it clears a schedule, so
                        ' a cell holding it is treated as unscheduled and skipped.
                        If DateScehduledxx(Namec, Itemc) = "12:00:00 AM" Then
                        Else
                            ' Both bounds are strict, so a schedule falling exactly on Fromdate or
                            ' Todate is left out.
                            If DateScehduledxx(Namec, Itemc) > Fromdate And DateScehduledxx(Namec, Itemc) < Todate Then
                                ' Details containing "Reminder" are never listed, whatever the
                                ' terms.
                                If Sheddetailsx(Namec, Itemc).Contains("Reminder") Then
                                Else
                                    If ansp3x = MsgBoxResult.Yes Then
                                        If Sheddetailsx(Namec, Itemc).Contains(ansp) Or Sheddetailsx(Namec, Itemc).Contains(ansp1) Or Sheddetailsx(Namec, Itemc).Contains(ansp2) Or Sheddetailsx(Namec, Itemc).Contains(ansp3) Or Sheddetailsx(Namec, Itemc).Contains(ansp4) Then
                                            ' The label is replaced by three spaces and written
                                            ' back into Sheddetailsx itself, so later readers of
                                            ' that cell also see it without the label.
                                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("Trainer and scheduling details:", "   ")
                                            ListBox1.Items.Add(Sheddetailsx(Namec, Itemc))
                                            n = n + 1
                                        Else
                                        End If
                                    Else
                                        If Sheddetailsx(Namec, Itemc).Contains(ansp) And Sheddetailsx(Namec, Itemc).Contains(ansp1) And Sheddetailsx(Namec, Itemc).Contains(ansp2) And Sheddetailsx(Namec, Itemc).Contains(ansp3) And Sheddetailsx(Namec, Itemc).Contains(ansp4) Then
                                            Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("Trainer and scheduling details:", "   ")
                                            ListBox1.Items.Add(Sheddetailsx(Namec, Itemc))
                                            n = n + 1
                                        Else
                                        End If
                                    End If
                                End If
                            Else
                            End If
                        End If
                        Itemc = Itemc + 1
                    Loop
                    Itemc = 0
                    Namec = Namec + 1
                Loop
                Namec = 0
                ' When no cell matched, the empty list and its button are hidden and a message is
                ' shown instead.
                If n > 0 Then
                    ListBox1.Visible = True
                    Button34.Visible = True
                Else
                    ListBox1.Visible = False
                    Button34.Visible = False
                    MsgBox("All schueduling is up to date.", MsgBoxStyle.OkOnly, "Scheduling")
                End If
            Else
                ' Without scheduling, the search runs over Entryx, bounded by the row count of
                ' ListView2, using the same strip-then-match rule as the Past loop.
                While i <> ListView2.Items.Count

                    dx(i) = Entryx(i)
                    dx(i) = dx(i).Replace("*", "")
                    dx(i) = dx(i).Replace("> ", "")

                    If ansp3x = MsgBoxResult.Yes Then
                        If Entryx(i).Contains(ansp) Or Entryx(i).Contains(ansp1) Or Entryx(i).Contains(ansp2) Or Entryx(i).Contains(ansp3) Or Entryx(i).Contains(ansp4) Then
                            ListBox1.Items.Add(dx(i))
                        Else
                        End If
                        i = i + 1

                    Else
                        If Entryx(i).Contains(ansp) And Entryx(i).Contains(ansp1) And Entryx(i).Contains(ansp2) And Entryx(i).Contains(ansp3) And Entryx(i).Contains(ansp4) Then
                            ListBox1.Items.Add(dx(i))
                        Else
                        End If
                        i = i + 1

                    End If

                End While
                i = 0
                ListBox1.Visible = True
                Button34.Visible = True
            End If
        End If
        Button25.Visible = True
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click

        Dim i, days, x, n As Integer
        Dim d As Decimal


        If ComboBox1.Text = "Choose name" Or ComboBox2.Text = "Choose item" Then
            MsgBox("You must select a name and item from the drop down boxes.", MsgBoxStyle.OkOnly, "Make a selection")
        Else

            i = ComboBox1.SelectedIndex
            x = ComboBox2.SelectedIndex

            ' For the chosen name index i and item index x, SchDate receives the typed completion
            ' details. Dates takes the due date from DateTimePicker2, and Datedone takes the
            ' completion date from DateTimePicker1.
            SchDate(i, x) = InputBox("Who completed this item and any details", "Training Details")
            Module1.Dates(i, x) = DateTimePicker2.Value
            Datedone(i, x) = DateTimePicker1.Value
            ' Saving a completion clears any trainer and schedule for this cell, writing the
            ' "12:00:00 AM" marker that the search treats as unscheduled.
            Trainer(i, x) = " "
            Candidate(i) = ComboBox1.SelectedItem
            Check(x) = ComboBox2.SelectedItem
            DateScehduledx(i, x) = "12:00:00 AM"
            DateScehduledxx(i, x) = "12:00:00 AM"
            Sheddetails(i, x) = ""
            Sheddetailsx(i, x) = ""

            ListView1.Items.Clear()
            ListView1.View = View.Details
            ListView1.Columns.Clear()
            ListView1.Columns.Add("Name")


            ' Column 0 is Name, and one column follows per item in ComboBox2 order, so item k
            ' lives in column k + 1. List must be 0 on entry, and it is reset afterwards.
            While List <> ComboBox2.Items.Count
                ListView1.View = View.Details
                ListView1.Columns.Add(ComboBox2.Items(List))
                List = List + 1
            End While
            List = 0

            ' Items not shown with a full date get their due date moved to the last day of its
            ' month. For example, day 12 of month 4 gives 30 - 12 = 18 days added, landing on the
            ' 30th.
            If Formatdate(x) <> "Yes" Then
                ' The leap test is divisibility by 4 alone: d is the fractional part of year / 4.
                ' A year leaving remainder 3 gives d = 0.75 and February ends on the 28th, while d
                ' = 0 gives the 29th.
                If DatePart(DateInterval.Month, Module1.Dates(i, x)) = 2 Then
                    n = Math.Truncate(DatePart(DateInterval.Year, Module1.Dates(i, x)) / 4)
                    d = DatePart(DateInterval.Year, Module1.Dates(i, x)) / 4 - n

                    If d = 0 Then
                        days = 29 - DatePart(DateInterval.Day, Module1.Dates(i, x))
                        Module1.Dates(i, x) = Module1.Dates(i, x).AddDays(days)
                    Else
                        days = 28 - DatePart(DateInterval.Day, Module1.Dates(i, x))
                        Module1.Dates(i, x) = Module1.Dates(i, x).AddDays(days)
                    End If
                Else
                    If DatePart(DateInterval.Month, Module1.Dates(i, x)) = 1 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 3 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 5 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 7 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 8 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 10 Or DatePart(DateInterval.Month, Module1.Dates(i, x)) = 12 Then
                        days = 31 - DatePart(DateInterval.Day, Module1.Dates(i, x))
                        Module1.Dates(i, x) = Module1.Dates(i, x).AddDays(days)
                    Else
                        days = 30 - DatePart(DateInterval.Day, Module1.Dates(i, x))
                        Module1.Dates(i, x) = Module1.Dates(i, x).AddDays(days)
                    End If
                End If
            End If

            ' Datess holds the display text: day/month/year when Formatdate is "Yes", otherwise
            ' just month/year, matching the month-end rounding above.
            If Formatdate(x) = "Yes" Then
                Datess(i, x) = DatePart(DateInterval.Day, Module1.Dates(i, x)) & "/" & DatePart(DateInterval.Month, Module1.Dates(i, x)) & "/" & DatePart(DateInterval.Year, Module1.Dates(i, x))
            Else
                Datess(i, x) = DatePart(DateInterval.Month, Module1.Dates(i, x)) & "/" & DatePart(DateInterval.Year, Module1.Dates(i, x))
            End If

            Dim ItemListViewItem As ListViewItem
            Itemc = 0
            Namec = 0

            ListView1.Items.Clear()
            ' Names whose Namestatus is 1 get no row, and Itemc is left untouched for them. Each
            ' shown row gets one subitem per item: empty for an unset date, otherwise Datess
            ' coloured by due status.
            Do Until Namec = ComboBox1.Items.Count
                If Namestatus(Namec) <> 1 Then
                    ItemListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                    Do Until Itemc = ComboBox2.Items.Count
                        If Module1.Dates(Namec, Itemc) = "12:00:00 AM" Then
                            ItemListViewItem.SubItems.Add("")
                        Else
                            ' The colour is red when the due date is today or earlier. It is
                            ' orange when today falls strictly inside the WarningMonths before the
                            ' due date, and green otherwise. For example, with WarningMonths = 3,
                            ' a date due in 2 months is orange and one due in 5 months is green.
                            If Module1.Dates(Namec, Itemc) <= Today Then
                                If Formatdate(Itemc) = "Yes" Then
                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ' Index Itemc + 1 skips the name held in subitem 0.
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Red
                                Else

                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Red
                                End If
                            ElseIf Today > Module1.Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Module1.Dates(Namec, Itemc) Then
                                If Formatdate(Itemc) = "Yes" Then
                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Orange
                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    ItemListViewItem.SubItems.Add(Datess(Namec, Itemc))
                                    ItemListViewItem.UseItemStyleForSubItems = False
                                    ItemListViewItem.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If
                        Itemc = Itemc + 1
                    Loop
                    Itemc = 0
                    Namec = Namec + 1
                Else
                    Namec = Namec + 1
                End If
            Loop
            Namec = 0

            ' Columns are first sized to their headers. Items whose Itemstatus is 1 then get width
            ' 0, hiding the column while keeping the index layout of item k at column k + 1.
            ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

            Do Until Itemc = ComboBox2.Items.Count
                If Itemstatus(Itemc) = 1 Then
                    ListView1.Columns(Itemc + 1).Width = 0
                Else
                    ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
                End If
                Itemc = Itemc + 1
            Loop
            Itemc = 0

            ' The inputs are reset for the next entry, and ListView1 replaces the other views.
            DateTimePicker1.Value = Today
            ComboBox2.Text = "Choose item"
            TextBox3.Visible = False
            Button11.Visible = False
            ListView2.Visible = False
            ListView1.Visible = True

            ' Unless Unlocked holds the text "True", each save counts toward the trial limit. When
            ' Entries goes from 10 to 11, the three entry buttons are disabled, but this eleventh
            ' entry has already been stored above. The OK/Cancel answer to the message is not
            ' read.
            If Unlocked <> "True" Then
                Entries = Entries + 1
                If Entries > 10 Then
                    Button1.Enabled = False
                    Button29.Enabled = False
                    Button39.Enabled = False
                    MsgBox("No more entries are allowed in this trial version, unlock to allow more entries", MsgBoxStyle.OkCancel, "Entry Limit Reached")
                End If
            End If

        End If

    End Sub

End Class
