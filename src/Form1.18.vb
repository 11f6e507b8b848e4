' Builds and rebuilds ListView5 as a roster grid with one row per candidate name from ComboBox1
' and one column per date, covering 32 consecutive days from Startdate. The rebuild handlers
' regenerate the dates into Rosterdates, Rosterdatest and ComboBox2. They then fill the cells from
' Candidatesros, colouring each cell with the colour name held at the same position in Clrtext.
' Form-level state links the handlers: Viewed is the first date given a column, Filtered and
' FilterActive choose which names show, and Datestatus marks dates whose columns are collapsed.
' The shared counters Namec, Itemc and List are set back to 0 by the handlers that use them, so
' the next handler can start from them.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the full, unfiltered roster from the first date. It clears the filter flags and
    ''' Viewed, regenerates the 32 dates, then adds a column for every date and a row for every
    ''' name.
    ''' </summary>
    Private Sub ResetRosterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetRosterToolStripMenuItem.Click
        Dim p As Integer
        'code to clear the current roster and reset it to show the whole roster
        FilterActive = 0
        Button45.Visible = False
        ComboBox2.Items.Clear()
        ListView5.Items.Clear()
        Viewed = 0
        Button48.Visible = False
        Button49.Visible = False
        '''''''recreates the candidates on the roster
        Dim Previous, Date1 As Integer
        Date1 = 1
        Previous = 0
        ' p starts at 0 as a new local, so every name's filter flag is cleared and later filtered
        ' views start empty.
        Do Until p = ComboBox1.Items.Count()
            Filtered(p) = 0
            p = p + 1
        Loop
        p = 0
        'dates of the candidates
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DatePart(DateInterval.Day, Rosterdates(0)) & "/" & DatePart(DateInterval.Month, Rosterdates(0))
        ComboBox2.Items.Add(Rosterdatest(0))
        ' Date1 runs from 1 to 31 and Previous trails it by one, so each date is built from the
        ' one just before it.
        Do While (Date1 <> 32)
            Rosterdates(Date1) = Rosterdates(Previous).AddDays(1)
            Rosterdatest(Date1) = DatePart(DateInterval.Day, Rosterdates(Date1)) & "/" & DatePart(DateInterval.Month, Rosterdates(Date1))
            ComboBox2.Items.Add(Rosterdatest(Date1))
            Date1 = Date1 + 1
            Previous = Previous + 1
        Loop
        Date1 = 1
        Previous = 0
        Itemc = 0
        List = 0
        'recreating the roster onto the viewer
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")
        ' With Viewed reset to 0, every date gets a column: column k+1 holds date k and column 0
        ' holds the names.
        Do While List <> ComboBox2.Items.Count 'dates
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop
        List = 0
        Namec = 0
        Itemc = 0
        Do While Namec <> ComboBox1.Items.Count 'candidate names
            Dim item1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items(Namec))
            Do While Itemc <> ComboBox2.Items.Count 'dates
                ' A cell holding exactly "#ERROR 448#" is shown blank. Any other text is shown and
                ' coloured using the colour name stored in Clrtext at the same position, as
                ' resolved by Color.FromName.
                If Candidatesros(Namec, Itemc) <> "#ERROR 448#" Then
                    item1.SubItems.Add(Candidatesros(Namec, Itemc))
                    CellColors(Namec, Itemc) = Color.FromName(Clrtext(Namec, Itemc))
                    ' Without this, the row's own style would be drawn and the per-cell ForeColor
                    ' set on the subitems would be ignored.
                    item1.UseItemStyleForSubItems = False
                    ' The subitem index is one above the date index because subitem 0 is the name
                    ' itself.
                    item1.SubItems(Itemc + 1).ForeColor = CellColors(Namec, Itemc)
                    ListView5.Columns(Itemc + 1).Width = 50
                Else
                    item1.SubItems.Add("")
                End If
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Namec = Namec + 1
        Loop
        Namec = 0
        Itemc = 0
        ' This width is overridden by the loop below, which sets every column, including the name
        ' column, to 50; the name column is then fitted to its content.
        ListView5.Columns(0).Width = FirstColumnWidth
        ListBox4.Visible = False
        ComboBox2.Text = "Choose date"
        ComboBox1.Text = "Choose name"
        FilterToolStripMenuItem.Enabled = True
        For p = 0 To ListView5.Columns.Count - 1 Step 1
            ListView5.Columns(p).Width = 50
        Next p
        p = 0
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' Hides the date columns before the selected date by setting their widths to 0 and marking
    ''' them in Datestatus, then hides the date list and this button.
    ''' </summary>
    Private Sub Button45_Click(sender As Object, e As EventArgs) Handles Button45.Click
        'hiding previous subscriptions
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", , "Date Selection")
            Exit Sub
        End If
        ' Example: with Viewed = 2 and index 5 selected, dates 0 to 4 are marked hidden. Dates 2,
        ' 3 and 4 map to columns 1, 2 and 3 and get width 0, while dates 0 and 1 have no column
        ' and are skipped.
        Currentdate = ComboBox2.SelectedIndex
        Itemc = 0
        ' Datestatus is cleared first, so the first pass below gives every shown column before the
        ' selection a width of 50, undoing any earlier hiding.
        Do While Itemc <> ComboBox2.Items.Count()
            Datestatus(Itemc) = 0
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        ' A date must be selected, and index 0 hides nothing. Column Itemc + 1 - Viewed belongs to
        ' date Itemc because column 0 holds the names and dates before Viewed have no column.
        Do Until Itemc = Currentdate 'from the start to the selected date
            If Itemc < Viewed Then
            ElseIf Datestatus(Itemc) = 1 Then 'if status hidden remain hidden
                ListView5.Columns(Itemc + 1 - Viewed).Width = 0
            Else
                ListView5.Columns(Itemc + 1 - Viewed).Width = 50
            End If
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        ' Marks every date before the selection as hidden; the If always holds inside this loop
        ' because the loop stops at Currentdate.
        Do Until Itemc = Currentdate 'most recent to current date
            If Itemc < Currentdate Then 'dates before the selected date
                Datestatus(Itemc) = 1 'hide those previous dates
            End If
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        ' This second pass covers the same range, now finds every date marked, and collapses each
        ' date's column.
        Do Until Itemc = Currentdate 'hides the previous dates
            If Itemc < Viewed Then
            ElseIf Datestatus(Itemc) = 1 Then 'if status hidden remain hidden
                ListView5.Columns(Itemc + 1 - Viewed).Width = 0
            Else
                ListView5.Columns(Itemc + 1 - Viewed).Width = 50
            End If
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        ComboBox2.Visible = False
        Button45.Visible = False
    End Sub

    ''' <summary>
    ''' Restores the columns before the selected date: because Datestatus is cleared, the loop gives
    ''' each of those columns that exists a width of 50 again.
    ''' </summary>
    Private Sub Button46_Click(sender As Object, e As EventArgs) Handles Button46.Click
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", , "Date Selection")
            Exit Sub
        End If
        Itemc = 0
        Do While Itemc <> ComboBox2.Items.Count()
            Datestatus(Itemc) = 0
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        'highlightining the dates that have been hidden
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        ' Dates before Viewed have no column and are skipped, as in Button45.
        Do Until Itemc = ComboBox2.SelectedIndex 'from the start to the selected date
            If Itemc < Viewed Then
            ElseIf Datestatus(Itemc) = 1 Then 'if status hidden remain hidden
                ListView5.Columns(Itemc + 1 - Viewed).Width = 0
            Else
                ListView5.Columns(Itemc + 1 - Viewed).Width = 50
            End If
            Itemc = Itemc + 1
        Loop
        Itemc = 0
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox4.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Prepares a new roster. It disables the filter and reset menus, shows the start-date picker
    ''' and Button41, and reloads the name and date lists. It then hides the entry controls, wipes
    ''' every roster cell and filter flag, hides the viewer and sets Roster to 1.
    ''' </summary>
    Private Sub StartNewRosterToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim p As Integer
        FilterToolStripMenuItem.Enabled = False
        ResetRosterToolStripMenuItem.Enabled = False
        DateTimePicker3.Visible = True
        Button41.Visible = True
        Button42.Visible = False
        Button43.Visible = False
        ListView1.Visible = False
        TextBox10.Text = ""
        'removing the names from the viewer combobox and repopulating it
        p = 0
        ' Namecountx keeps the name count from before the list is reloaded.
        Namecountx = ComboBox1.Items.Count
        ComboBox1.Items.Clear()
        p = 0
        ' Only the first FirstComboSelection entries of LeftList are loaded here; the same applies
        ' to SecondComboSelection entries of RightList below.
        Do While p <> FirstComboSelection
            ComboBox1.Items.Add(LeftList(p))
            p = p + 1
        Loop
        p = 0
        DateTimePicker3.Visible = True
        Button41.Visible = True
        Button28.Visible = False
        ComboBox2.Items.Clear()
        p = 0
        Do While p <> SecondComboSelection
            ComboBox2.Items.Add(RightList(p))
            p = p + 1
        Loop
        p = 0
        ComboBox1.Text = "Choose name"
        ComboBox2.Visible = False
        GroupBox1.Visible = False
        RadioButton1.Visible = False
        RadioButton2.Visible = False
        Button27.Visible = False
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        Label3.Visible = False
        Label2.Visible = False
        Label4.Visible = False
        TextBox4.Visible = False
        TextBox1.Visible = False
        Button16.Visible = False
        TextBox3.Visible = False
        Button16.Enabled = False
        Button16.Visible = False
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
        Button27.Visible = False
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True
        'Resetting the candidates on the roster
        Namec = 0
        Itemc = 0
        ' Runs over the reloaded name count, clearing the 32 date cells (indices 0 to 31) for each
        ' name, matching the dates generated by the other handlers.
        Do Until Namec = ComboBox1.Items.Count() 'clears all data from Candidatesros
            Do Until Itemc = 32
                Candidatesros(Namec, Itemc) = ""
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Namec = Namec + 1
        Loop
        Namec = 0
        ' p is 0 here, so the filter flag is cleared for every reloaded name.
        Do Until p = ComboBox1.Items.Count()
            Filtered(p) = 0
            p = p + 1
        Loop
        p = 0
        Viewed = 0
        ListView5.Visible = False
        Roster = 1
    End Sub

    ''' <summary>
    ''' Clears the name filter and rebuilds the roster for all names, keeping the current starting
    ''' date Viewed so that earlier dates stay out of the view.
    ''' </summary>
    Private Sub UnFilterAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnFilterAllToolStripMenuItem.Click
        Dim p, s, v, c As Integer
        FilterActive = 0
        Button48.Visible = False
        Button49.Visible = False
        ' Moves Button48 back from position 399, where applying a filter places it.
        Button48.Left = 355
        Do Until p = ComboBox1.Items.Count()
            Filtered(p) = 0
            p = p + 1
        Loop
        p = 0
        v = 0
        ComboBox2.Items.Clear()
        Namec = 0
        Itemc = 0
        s = 1
        c = 0
        'dates of the candidates
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DatePart(DateInterval.Day, Rosterdates(0)) & "/" & DatePart(DateInterval.Month, Rosterdates(0))
        ComboBox2.Items.Add(Rosterdatest(0))
        ' Uses the same 32-date generation as the reset handler. In addition, each of the 31
        ' passes appends the current ItemTotal to ComboBox3 and then advances it, so ItemTotal
        ' grows by 31 on every call.
        Do While (s <> 32)
            Rosterdates(s) = Rosterdates(c).AddDays(1)
            Rosterdatest(s) = DatePart(DateInterval.Day, Rosterdates(s)) & "/" & DatePart(DateInterval.Month, Rosterdates(s))
            ComboBox2.Items.Add(Rosterdatest(s))
            ComboBox3.Items.Add(ItemTotal)
            s = s + 1
            c = c + 1
            ItemTotal = ItemTotal + 1
        Loop
        s = 1
        c = 0
        ' Columns start at date Viewed, so column 1 holds date Viewed; for example, Viewed = 4
        ' gives columns for dates 4 to 31.
        List = Viewed
        'recreating the roster onto the viewer
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")
        Do While List <> ComboBox2.Items.Count 'dates
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop
        List = 0
        itemc = 0
        Do While namec <> comboBox1.Items.Count 'candidate names
            Dim item1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items(namec))
            Do While itemc <> ComboBox2.Items.Count 'dates
                ' Dates before Viewed add no subitem, which keeps each subitem and its column
                ' aligned at itemc + 1 - Viewed.
                If itemc < Viewed Then
                Else
                    If candidatesros(namec, itemc) <> "#ERROR 448#" Then
                        item1.SubItems.Add(candidatesros(namec, itemc))
                        CellColors(namec, itemc) = Color.FromName(Clrtext(namec, itemc))
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(itemc + 1 - Viewed).ForeColor = CellColors(namec, itemc)
                        ListView5.Columns(Itemc + 1 - Viewed).Width = 50
                    Else
                        item1.SubItems.Add("")
                    End If
                End If
                itemc = itemc + 1
            Loop
            itemc = 0
            namec = namec + 1
        Loop
        namec = 0
        itemc = 0
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' Makes the selected date the first shown column. It rebuilds the columns from that date
    ''' onward and the rows for either the filtered names or all names, then hides this button.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        Dim Counter As Integer
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", , "Date Selection")
            Exit Sub
        End If
        ' Viewed and Currentdate both take the selection, so later hide and restore passes measure
        ' from this date.
        Viewed = ComboBox2.SelectedIndex
        Currentdate = ComboBox2.SelectedIndex
        Button47.Visible = 0
        Counter = 0
        List = Viewed
        'recreating the roster onto the viewer
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")
        Do While List <> ComboBox2.Items.Count 'dates
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop
        List = 0
        itemc = 0
        namec = 0
        ''displaying candidates
        If FilterActive = 1 Then
            Do While namec <> comboBox1.Items.Count
                If Filtered(namec) = 1 Then
                    Dim item1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items(namec))
                    Do While itemc <> ComboBox2.Items.Count 'dates
                        If itemc < Viewed Then
                        Else
                            If candidatesros(namec, itemc) <> "#ERROR 448#" Then
                                item1.SubItems.Add(candidatesros(namec, itemc))
                                CellColors(namec, itemc) = Color.FromName(Clrtext(namec, itemc))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(itemc + 1 - Viewed).ForeColor = CellColors(namec, itemc)
                                ListView5.Columns(Itemc + 1 - Viewed).Width = 50
                            Else
                                item1.SubItems.Add("")
                            End If
                        End If
                        itemc = itemc + 1
                    Loop
                End If
                itemc = 0
                namec = namec + 1
            Loop
            Namec = 0
            Itemc = 0
        Else
            Do While namec <> comboBox1.Items.Count 'candidate names
                Dim item1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items(namec))
                Do While itemc <> ComboBox2.Items.Count 'dates
                    If itemc < Viewed Then
                    Else
                        If candidatesros(namec, itemc) <> "#ERROR 448#" Then
                            item1.SubItems.Add(candidatesros(namec, itemc))
                            CellColors(namec, itemc) = Color.FromName(Clrtext(namec, itemc))
                            item1.UseItemStyleForSubItems = False
                            ' SelectedIndex equals Viewed here, since both were set from it at the
                            ' start of this handler, so this offset matches the filtered branch.
                            item1.SubItems(itemc + 1 - ComboBox2.SelectedIndex).ForeColor = CellColors(namec, itemc)
                            ListView5.Columns(Itemc + 1 - ComboBox2.SelectedIndex).Width = 50
                        Else
                            item1.SubItems.Add("")
                        End If
                    End If
                    itemc = itemc + 1
                Loop
                itemc = 0
                namec = namec + 1
            Loop
            Namec = 0
            Itemc = 0
        End If
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' Adds the chosen name to the filter and rebuilds the view from date Viewed, showing only
    ''' flagged names. Flags are not cleared here, so repeated clicks add more names until
    ''' UnFilterAll or reset clears them.
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click
        Dim omega, Alpha As Integer
        ' The placeholder text, or a typed name not on the list, means no name is chosen, so
        ' nothing is filtered.
        If ComboBox1.Text <> "Choose name" And ComboBox1.SelectedIndex <> -1 Then
            ' Moves Button48 aside and shows Button49 in Button48's old place; UnFilterAll moves
            ' Button48 back.
            Button48.Left = 399
            Button49.Visible = 1
            Button49.Left = 355
            FilterActive = 1
            Filtered(ComboBox1.Selectedindex) = 1
            List = Viewed
            omega = 1
            Alpha = 0
            ComboBox2.Items.Clear()
            'dates of the candidates
            Rosterdates(0) = Startdate
            Rosterdatest(0) = DatePart(DateInterval.Day, Rosterdates(0)) & "/" & DatePart(DateInterval.Month, Rosterdates(0))
            ComboBox2.Items.Add(Rosterdatest(0))
            Do While (omega <> 32)
                Rosterdates(omega) = Rosterdates(Alpha).AddDays(1)
                Rosterdatest(omega) = DatePart(DateInterval.Day, Rosterdates(omega)) & "/" & DatePart(DateInterval.Month, Rosterdates(omega))
                ComboBox2.Items.Add(Rosterdatest(omega))
                ' As in UnFilterAll, each call appends 31 more ItemTotal values to ComboBox3.
                ComboBox3.Items.Add(ItemTotal)
                omega = omega + 1
                Alpha = Alpha + 1
                ItemTotal = ItemTotal + 1
            Loop
            omega = 1
            Alpha = 0
            'recreating the roster onto the viewer
            ListView5.Columns.Clear()
            ListView5.Items.Clear()
            ListView5.Columns.Add("Name")
            Do While List <> ComboBox2.Items.Count 'dates
                ListView5.View = View.Details
                ListView5.Columns.Add(ComboBox2.Items(List))
                List = List + 1
            Loop
            List = 0
            Itemc = 0
            ' Namec must be 0 on entry, which is how the other handlers leave it. The counter
            ' advances in both branches, so unflagged names are passed over without adding a row.
            Do While Namec <> ComboBox1.Items.Count 'candidate names
                If Filtered(namec) = 1 Then
                    Dim item1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items(namec))
                    Do While itemc <> ComboBox2.Items.Count 'dates
                        If itemc < Viewed Then
                        Else
                            If candidatesros(namec, itemc) <> "#ERROR 448#" Then
                                item1.SubItems.Add(candidatesros(namec, itemc))
                                CellColors(namec, itemc) = Color.FromName(Clrtext(namec, itemc))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(itemc + 1 - Viewed).ForeColor = CellColors(namec, itemc)
                            Else
                                item1.SubItems.Add("")
                            End If
                        End If
                        itemc = itemc + 1
                    Loop
                    itemc = 0
                    namec = namec + 1
                Else
                    namec = namec + 1
                End If
            Loop
            Namec = 0
            Itemc = 0
            ' Widths are not set per cell in this rebuild; every column is set to 50 here, and the
            ' name column is then fitted to its content.
            For Alpha = 0 To ListView5.Columns.Count - 1 Step 1
                ListView5.Columns(Alpha).Width = 50
            Next Alpha
            Alpha = 0
            ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        Else
            MsgBox("Select a name", , "Name Selection")
            Exit Sub
        End If
    End Sub

End Class
