' Assigns a duty or location to a name over a span of roster days, searches, excludes and prints
' the lines in ListBox1, and marks names and items active or inactive. The roster text, colours
' and record dates live in shared two-dimensional arrays. Their first index is a name's position
' in ComboBox1. Their second is a day or item position: ComboBox2 lists roster dates for the
' roster handler and record items for the status handlers. Each handler writes those arrays first
' and then rebuilds ListView5 or ListView1 from them. Namec, Itemc and List are shared loop
' counters that each handler using them returns to 0, and the reset handlers rely on that because
' they count from the current value. Inactive names and items carry status 1 and a " - " prefix on
' their combo box entry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes TextBox6's text into the chosen name's roster for TextBox8 days from the chosen date.
    ''' It flags the span when any of the name's record dates fall due by its end, then redraws
    ''' ListView5 from Viewed onward.
    ''' </summary>
    Private Sub Button40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button40.Click
        Dim Y As Integer, Z As Integer, w As Integer
        Dim x As Integer, t As Integer, ans$
        ' Each check shows its message and stops whichever button is pressed, so nothing changes
        ' until name, date and day count are all given.
        If ComboBox1.Text = "Choose name" Or ComboBox1.SelectedIndex = -1 Then
            MsgBox("Select a name", MsgBoxStyle.OkCancel, "Name Selection")
            Exit Sub
        End If
        If ComboBox2.Text = "Choose date" Or ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", MsgBoxStyle.OkCancel, "Date Selection")
            Exit Sub
        End If
        If TextBox8.Text = "" Then
            MsgBox("Enter number of days", MsgBoxStyle.OkCancel, "Days Entry")
            Exit Sub
        End If
        ' An empty duty is written only after a Yes, so a span can be blanked on purpose.
        If TextBox6.Text = "" Then
            ans = MsgBox("Do you want to insert a blank?", MsgBoxStyle.YesNo, "Location / Duty")
            If ans = vbNo Then
                Exit Sub
            End If
        End If
        Button40.Enabled = True
        Y = 1
        ListView5.Items.Clear()
        t = 0
        ' ItemTotal is the roster day of the chosen date: the number of days from Startdate to
        ' that date, whatever Viewed is. With the date 10 days after Startdate it is 10.
        ItemTotal = DateDiff(DateInterval.Day, Startdate, Rosterdates(ComboBox2.SelectedIndex), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        DaysSinceStart = DateDiff(DateInterval.Day, Startdate, Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        Z = ComboBox1.SelectedIndex
        x = ItemTotal
        Namec = 0
        Itemc = 0
        ' w is one past the last day of the span: day 10 with 3 days gives 13, so days 10, 11 and
        ' 12 are written. Val gives 0 for non-numeric text, and then the loop below writes
        ' nothing.
        w = ItemTotal + Val(TextBox8.Text)
        ' With the first ComboBox3 choice only the start day's text is set and its colour is left
        ' alone. Otherwise every day in the span gets the text and ComboBox4's colour, kept both
        ' as a name in Clrtext and as a Color.
        If ComboBox3.SelectedIndex = 0 Then
            Candidatesros(Z, ItemTotal) = TextBox6.Text
        Else
            Do Until ItemTotal = w
                Candidatesros(Z, ItemTotal) = TextBox6.Text
                Clrtext(Z, ItemTotal) = ComboBox4.Text
                CellColors(Z, ItemTotal) = Color.FromName(ComboBox4.Text)
                ItemTotal = ItemTotal + 1
            Loop
        End If
        ' The fill loop above advanced ItemTotal, so it is recalculated before the due check uses
        ' it as the start day.
        ItemTotal = DateDiff(DateInterval.Day, Startdate, Rosterdates(ComboBox2.SelectedIndex), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        ListBox4.Visible = False
        ListBox4.Items.Clear()
        ListBox4.Items.Add("Items due within this period for")
        ListBox4.Items.Add(LeftList(Z))
        ListBox4.Items.Add("")
        ' Checks each record position against the name's dates. A due item marks the start day
        ' "CHK?" and is listed with its date under the name in ListBox4, which stays hidden when
        ' nothing is due.
        Do
            If ListView1.Columns.Count = t Then
                Exit Do
            End If
            ' An item counts as due when its date is on or before the date just after the period,
            ' which may lie past the last roster date. A zero Date means no date is recorded, so
            ' that item is skipped.
            If Dates(Z, t) <= (Rosterdates(ItemTotal).AddDays(Val(TextBox8.Text))) Then
                If Dates(Z, t) = #12:00:00 AM# Then

                Else
                    Candidatesros(Z, ItemTotal) = "CHK?"
                    ListBox4.Items.Add(RightList(t) & "          " & Dates(Z, t))
                    ListBox4.Visible = True
                    Button51.Visible = True
                    Clrtext(Z, ItemTotal) = ComboBox4.Text
                    CellColors(Z, ItemTotal) = Color.FromName(ComboBox4.Text)
                End If
            End If
            t = t + 1
        Loop
        t = 0
        ' "CHK?" only signals that something fell due. Here it is overwritten by the duty text
        ' plus "*" over the whole span, even in single-day mode, so duty "A" over 3 days leaves
        ' three cells reading "A*".
        If Candidatesros(Z, ItemTotal) = "CHK?" Then
            Do Until ItemTotal = w
                Candidatesros(Z, ItemTotal) = TextBox6.Text & "*"
                Clrtext(Z, ItemTotal) = ComboBox4.Text
                CellColors(Z, ItemTotal) = Color.FromName(ComboBox4.Text)
                ItemTotal = ItemTotal + 1
            Loop
        End If
        ItemTotal = DateDiff(DateInterval.Day, Startdate, Rosterdates(ComboBox2.SelectedIndex), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        ListView5.Items.Clear()
        ' Date columns start at the Viewed-th roster date, so earlier days get no column; column 0
        ' holds the name.
        List = Viewed
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")
        Do Until List = ComboBox2.Items.Count
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop
        List = 0
        Namec = 0
        Itemc = 0
        Itemc = 0
        Namec = 0
        ' With a filter active only names whose Filtered flag is 1 get a row; otherwise every name
        ' does.
        If FilterActive = 1 Then
            Do Until Namec = ComboBox1.Items.Count
                If Filtered(Namec) = 1 Then
                    Dim C As ListViewItem = ListView5.Items.Add(ComboBox1.Items(Namec))
                    Do Until Itemc = ComboBox2.Items.Count
                        ' Days before Viewed have no column. Later days map to subitem Itemc + 1 -
                        ' Viewed: with Viewed 5, day 7 goes to subitem 3, after the name at 0.
                        If Itemc < Viewed Then
                        Else
                            ' A cell holding "#ERROR 448#" still gets an empty subitem, which
                            ' keeps later days aligned with their columns.
                            If Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                                C.SubItems.Add("")
                            Else
                                C.SubItems.Add(Candidatesros(Namec, Itemc))
                                ' The Color is rebuilt from its stored name on each redraw, and
                                ' per-subitem colours show only once UseItemStyleForSubItems is
                                ' off.
                                CellColors(Namec, Itemc) = Color.FromName(Clrtext(Namec, Itemc))
                                C.UseItemStyleForSubItems = False
                                C.SubItems(Itemc + 1 - Viewed).ForeColor = CellColors(Namec, Itemc)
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
            Itemc = 0
        Else
            Do Until Namec = ComboBox1.Items.Count
                Dim C As ListViewItem = ListView5.Items.Add(ComboBox1.Items(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    If Itemc < Viewed Then
                    Else
                        If Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                            C.SubItems.Add("")
                        Else
                            C.SubItems.Add(Candidatesros(Namec, Itemc))
                            CellColors(Namec, Itemc) = Color.FromName(Clrtext(Namec, Itemc))
                            C.UseItemStyleForSubItems = False
                            C.SubItems(Itemc + 1 - Viewed).ForeColor = CellColors(Namec, Itemc)
                            ListView5.Columns(Itemc + 1 - Viewed).Width = 50
                        End If
                    End If
                    Itemc = Itemc + 1
                Loop
                Itemc = 0
                Namec = Namec + 1
            Loop
            Namec = 0
            Itemc = 0
        End If
        ' Every column, the name column included, is set 50 wide, then the name column alone is
        ' sized to its longest name.
        Do Until t = ListView5.Columns.Count
            ListView5.Columns(t).Width = 50
            t = t + 1
        Loop
        t = 0
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        ' The picker moves to the chosen date and the combo returns to its prompt, so the next use
        ' must pick a date again.
        DateTimePicker1.Value = Rosterdates(ComboBox2.SelectedIndex)
        ComboBox2.Text = "Choose date"

    End Sub

    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub

    ''' <summary>
    ''' Narrows ListBox1 to lines containing one to five search terms, matching either any or all of
    ''' them, and rewrites the heading line to name the terms.
    ''' </summary>
    Private Sub CriteriaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CriteriaToolStripMenuItem1.Click
        Dim p As Integer, Criteria(5) As String, Result(1000) As String, Begin As String, Can As Integer
        Dim [ON] As Integer, TX As Integer
        Dim Items(1000) As String

        ' A non-numeric or empty reply gives 0 and cancels, as does a count outside 1 to 5.
        Can = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If Can < 1 Or Can > 5 Then
            Exit Sub
        End If
        [ON] = 0
        Criteria(0) = ""
        Criteria(1) = ""
        Criteria(2) = ""
        Criteria(3) = ""
        Criteria(4) = ""
        ' Terms are read into Criteria from index 0 upward; an empty reply, as from Cancel, ends
        ' the search with the list unchanged.
        Do Until [ON] = Can
            Criteria([ON]) = InputBox("What would you like to search for?", "Search First Criteria")
            If Criteria([ON]) = "" Then
                Exit Sub
            End If
            [ON] = [ON] + 1
        Loop
        [ON] = 1
        ansp = Criteria(0)
        ansp1 = Criteria(1)
        ansp2 = Criteria(2)
        ansp3 = Criteria(3)
        ansp4 = Criteria(4)
        ' Unused term slots are filled with the last term given, so the five-way tests below act
        ' as tests over the given terms alone. With terms "x" and "y", slots 2 to 4 become "y",
        ' and repeating "y" changes neither an any nor an all match.
        If Can = 4 Then
            ansp4 = ansp3
        End If
        If Can = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2
        End If
        If Can = 2 Then
            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If
        If Can = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If
        ' Yes keeps lines matching any criterion; No keeps only lines matching all of them.
        ansp3x = MsgBox("Do you want to search for records containing either criteria?", MsgBoxStyle.YesNo, "Search Option")
        [ON] = 0
        ' ansallp joins only the given terms, two spaces apart, for use in the heading.
        If Can = 5 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If
        If Can = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If
        If Can = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2
        End If
        If Can = 2 Then
            ansallp = ansp & "  " & ansp1
        End If
        If Can = 1 Then
            ansallp = ansp
        End If
        Begin = ListBox1.Items(0)
        If Begin.Contains("Searches") Then
            Begin = Begin.Replace(Searching, ansallp)
        End If
        If Begin.Contains("schedules") Then
            Begin = Begin.Replace("schedules", ansallp & " " & "schedules")
        End If
        If Begin.Contains("training") Then
            Begin = Begin.Replace("training", ansallp & " " & "training")
        End If
        If Begin.Contains("following items") Then
            Begin = Begin.Replace("following items", " " & "following: " & ansallp & " - ")
        End If
        If Begin.Contains("reminders and items") Then
            Begin = Begin.Replace("reminders and items", "reminders and " & ansallp & " ")
        End If
        ' The lines are copied out before the list is cleared, since the filtered list is rebuilt
        ' from that copy.
        TX = ListBox1.Items.Count
        p = 0
        Do Until p = TX
            Items(p) = ListBox1.Items(p)
            p = p + 1
        Loop
        p = 0
        ListBox1.Items.Clear()
        ListBox1.Items.Add(Begin)
        ListBox1.Items.Add("")
        p = 2
        Do Until p = TX
            If ansp3x = MsgBoxResult.Yes Then
                If Items(p).Contains(ansp) Or Items(p).Contains(ansp1) Or Items(p).Contains(ansp2) Or Items(p).Contains(ansp3) Or Items(p).Contains(ansp4) Then
                    ListBox1.Items.Add(Items(p))
                End If
            Else
                If Items(p).Contains(ansp) And Items(p).Contains(ansp1) And Items(p).Contains(ansp2) And Items(p).Contains(ansp3) And Items(p).Contains(ansp4) Then
                    ListBox1.Items.Add(Items(p))
                End If
            End If
            p = p + 1
        Loop
        p = 0
        [ON] = 0
    End Sub

    Private Sub ContextMenuStrip1_Opening_1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Copies ListBox1's lines into Listeditems and prints them in landscape through
    ''' PrintDocument6. All 1000 slots are blanked first, so no line from a longer earlier list is
    ''' left behind.
    ''' </summary>
    Private Sub PrintToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem2.Click
        Dim x As Integer
        ' The line and page counters start from zero for each print job.
        Linesprinted = 0
        Pages = 0
        x = 0
        Do Until x = 1000
            Listeditems(x) = ""
            x = x + 1
        Loop
        x = 0
        Do Until x = ListBox1.Items.Count
            Listeditems(x) = ListBox1.Items(x)
            x = x + 1
        Loop
        x = 0
        ' The dialog opens on the document's current printer, and the choice is copied back only
        ' on OK, so Cancel prints nothing and keeps the old settings.
        PrintDialog1.PrinterSettings = PrintDocument6.PrinterSettings
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument6.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument6.DefaultPageSettings.Landscape = True
            PrintDocument6.Print()
        End If
    End Sub

    ''' <summary>
    ''' Removes from ListBox1 every line after the heading that contains the entered text.
    ''' </summary>
    Private Sub ExcludeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcludeToolStripMenuItem.Click
        Dim Items(1000) As String, X As Integer, y As Integer, Exclude As String, Begin As String
        Begin = ListBox1.Items(0)
        X = 2
        Do Until X = ListBox1.Items.Count
            Items(X) = ListBox1.Items(X)
            X = X + 1
        Loop
        X = 2
        y = ListBox1.Items.Count
        ' An empty answer, including Cancel, is contained in every line, so it leaves the list
        ' untouched.
        Exclude = InputBox("What would you like to exclude?", "Exclude")
        If Exclude = "" Then
            Exit Sub
        End If
        ListBox1.Items.Clear()
        ListBox1.Items.Add(Begin)
        ListBox1.Items.Add("")
        ' A line is kept only when the text does not appear in it; String.Contains compares
        ' ordinally, so case must match.
        Do Until X = y
            If Items(X).Contains(Exclude) = False Then
                ListBox1.Items.Add(Items(X))
            End If
            X = X + 1
        Loop
        X = 2
    End Sub

    Private Sub ContextMenuStrip3_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip3.Opening

    End Sub

    ''' <summary>
    ''' Sets the chosen name's active status from a Yes/No answer. It then rebuilds ListView1 with
    ''' one row per active name and each record date coloured by how near it is.
    ''' </summary>
    Private Sub StatusToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusToolStripMenuItem.Click
        Dim App As String, Ind As Integer, Itm As Integer
        ' Both arrays must hold saved data before any status can change.
        If Candidate(0) = "" Or Check(0) = "" Then
            MsgBox("Save details to a file first.", MsgBoxStyle.OkOnly, "Save To File")
            Exit Sub
        End If
        If ComboBox1.Text = "Choose name" Or ComboBox1.SelectedIndex = -1 Then
            MsgBox("Choose a name from the drop down list.", MsgBoxStyle.OkOnly, "Choose Name")
            Exit Sub
        End If

        Ind = ComboBox1.SelectedIndex
        Itm = ComboBox2.SelectedIndex
        App = MsgBox("Is this name active?", MsgBoxStyle.YesNo, "Name Status")
        ' An active name gets Namestatus 0 and loses the " - " prefix. An inactive name
        ' gets 1 and the prefix.
        If App = MsgBoxResult.Yes Then
            Namestatus(Ind) = 0
            ComboBox1.Items(Ind) = ComboBox1.Items(Ind).Replace(" - ", "")
        Else
            Namestatus(Ind) = 1
            ComboBox1.Items(Ind) = " - " & ComboBox1.Items(Ind)
        End If
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")
        ' Column 0 is the name, and each ComboBox2 entry adds a column, counted with the shared
        ' List counter from its current value.
        Do Until List = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop
        List = 0
        Itemc = 0
        Namec = 0
        ListView1.Items.Clear()
        Do Until Namec = ComboBox1.Items.Count

            ' Inactive names (status 1) get no row.
            If Namestatus(Namec) <> 1 Then
                Dim itemx As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    ' A zero Date means no record and shows a blank cell. Otherwise the cell text
                    ' comes from Datess while its colour is judged from Dates.
                    If Dates(Namec, Itemc) = #12:00:00 AM# Then
                        itemx.SubItems.Add("")
                    Else
                        ' Red means on or before today, orange means today lies strictly inside
                        ' the WarningMonths before the date, and green means anything else. With
                        ' WarningMonths 3, a date two months ahead is orange and one four months
                        ' ahead is green.
                        If Dates(Namec, Itemc) <= (Today) Then
                            If Formatdate(Itemc) = "Yes" Then
                                itemx.SubItems.Add(Datess(Namec, Itemc))
                                itemx.UseItemStyleForSubItems = False
                                itemx.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                itemx.SubItems.Add(Datess(Namec, Itemc))
                                itemx.UseItemStyleForSubItems = False
                                itemx.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If
                        Else
                            If Today > (Dates(Namec, Itemc).AddMonths(-WarningMonths)) And Today < (Dates(Namec, Itemc)) Then
                                If Formatdate(Itemc) = "Yes" Then
                                    itemx.SubItems.Add(Datess(Namec, Itemc))
                                    itemx.UseItemStyleForSubItems = False
                                    itemx.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    itemx.SubItems.Add(Datess(Namec, Itemc))
                                    itemx.UseItemStyleForSubItems = False
                                    itemx.SubItems(Itemc + 1).ForeColor = Color.Orange
                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    itemx.SubItems.Add(Datess(Namec, Itemc))
                                    itemx.UseItemStyleForSubItems = False
                                    itemx.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    itemx.SubItems.Add(Datess(Namec, Itemc))
                                    itemx.UseItemStyleForSubItems = False
                                    itemx.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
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
        ' All columns are first sized to their headers. Then an inactive item's column (status 1)
        ' gets zero width, which hides it while leaving every column at its index, one past the
        ' item's because of the name column.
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
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"

    End Sub

    Private Sub ContextMenuStrip4_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
    End Sub

    Private Sub ContextMenuStrip4_Opening_1(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Toggles the chosen item's active status, as StatusToolStripMenuItem_Click does for names, and
    ''' rebuilds the grid, where an inactive item's column has no width.
    ''' </summary>
    Private Sub StatusToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusToolStripMenuItem1.Click
        Dim App As String, Itm As Integer
        If Candidate(0) = "" Or Check(0) = "" Then
            MsgBox("Save details to a file first.", MsgBoxStyle.OkOnly, "Save To File")
            Exit Sub
        End If
        If ComboBox2.Text = "Choose item" Or ComboBox2.SelectedIndex = -1 Then
            MsgBox("Choose an item from the drop down list.", MsgBoxStyle.OkOnly, "Choose Item")
            Exit Sub
        End If

        Itm = ComboBox2.SelectedIndex
        App = MsgBox("Is this item active?", MsgBoxStyle.YesNo, "Item Status")
        If App = MsgBoxResult.Yes Then
            Itemstatus(Itm) = 0
            ComboBox2.Items(Itm) = ComboBox2.Items(Itm).Replace(" - ", "")
        Else
            Itemstatus(Itm) = 1
            ComboBox2.Items(Itm) = " - " & ComboBox2.Items(Itm)
        End If
        Button36_Click_1(sender, e)
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
    End Sub

    ''' <summary>
    ''' Makes every name active again, as File > New resets the statuses, and rebuilds the grid.
    ''' </summary>
    Private Sub ResetAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllToolStripMenuItem.Click
        ' Namec is not reset before this loop, so it needs to be 0 on entry, as the other handlers
        ' here leave it; the loop then sets it back to 0.
        Do Until Namec = ComboBox1.Items.Count
            Namestatus(Namec) = 0
            ComboBox1.Items(Namec) = ComboBox1.Items(Namec).Replace(" - ", "")
            Namec += 1
        Loop
        Namec = 0
        Button36_Click_1(sender, e)
        ComboBox1.Text = "Choose name"
    End Sub

    ''' <summary>
    ''' Makes every item active again and rebuilds the grid.
    ''' </summary>
    Private Sub ResetAllToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllToolStripMenuItem1.Click
        ' Itemc counts from its current value, so it needs to be 0 on entry, as the other handlers
        ' here leave it; it is zeroed again afterwards.
        Do Until Itemc = ComboBox2.Items.Count
            Itemstatus(Itemc) = 0
            ComboBox2.Items(Itemc) = ComboBox2.Items(Itemc).Replace(" - ", "")
            Itemc += 1
        Loop
        Itemc = 0
        Button36_Click_1(sender, e)
        ComboBox2.Text = "Choose item"
    End Sub

    Private Sub ContextMenuStrip4_Opening_2(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening

    End Sub
End Class
