' Shows a staff roster as a grid of names against 32 consecutive days from Startdate, lets the
' user write duty text and a colour into runs of days, and saves, opens, filters and prints that
' grid. Cell text, colour names, filter flags, Viewed and the dates live in shared arrays and
' variables indexed by name position and by day offset from Startdate. Handlers that redraw build
' date columns from the ComboBox2 list and add one ListView row per name, with one subitem per day
' from Viewed on. Button41 must run first to load the names from LeftList and fix Startdate;
' Button40 then edits cells and adds "*" to a run when an item in Dates falls due within it,
' Button47 moves the first shown day, and Button48 and Button49 add names to and drop them from
' the filtered set.
Imports System.Drawing.Printing

Public Class Form8

    ''' <summary>
    ''' Set together with the three fields below whenever ComboBox1's selection changes: the index
    ''' here and in Insertname, the item text in the two String fields, or -1 and Nothing when the
    ''' selection is cleared.
    ''' </summary>
    Public Removename As Integer
    Public Insertname As Integer
    Public Removenamet As String
    Public Insertnamet As String

    Public Sub New()
        InitializeComponent()
        ' Button28_Click and OpenToolStripMenuItem1_Click have no Handles clause, so they are
        ' wired here, after InitializeComponent has created the controls.
        AddHandler Button28.Click, AddressOf Button28_Click
        AddHandler OpenToolStripMenuItem1.Click, AddressOf OpenToolStripMenuItem1_Click
    End Sub

    ''' <summary>
    ''' Builds the first view of a roster. It loads the names into ComboBox1, takes Startdate from
    ''' DateTimePicker3, fills Rosterdates and ComboBox2 with 32 consecutive days, and adds one
    ''' ListView row per name with a subitem for each day. Unlike the other redraws it ignores
    ''' Viewed and the filter and starts at day 0; Button28 follows it with Button47 to apply them.
    ''' </summary>
    Private Sub Button41_Click(sender As Object, e As EventArgs) Handles Button41.Click
        Dim i As Integer = 0
        ' Names are the first FirstComboSelection entries of LeftList, so row n of the grid and
        ' row n of Candidatesros both belong to LeftList(n).
        Do Until i = FirstComboSelection
            ComboBox1.Items.Add(LeftList(i))
            i += 1
        Loop
        i = 0


        ' Startdate is the day-0 anchor for every cell index: Candidatesros(n, d) is name n on
        ' Startdate plus d days.
        Startdate = DateTimePicker3.Value
        DateTimePicker3.Visible = False
        ComboBox2.Items.Clear()
        ListView1.Items.Clear()
        Dim j As Integer = 1
        Dim k As Integer = 0

        Rosterdates(0) = Startdate
        ' Dates are shown as day/month with no padding or year, e.g. 5 March gives "5/3".
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))

        ' j runs from 1 to 31 and k stays one behind it, so each date is the previous one plus a
        ' day, giving Rosterdates(0..31) and 32 ComboBox2 entries.
        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            j += 1
            k += 1
        Loop
        j = 1
        k = 0
        ' Listx, Namecx and ItemCount are shared counters, so each is set to 0 before and after
        ' its loop here; some handlers, such as Button48 and the New handler, start a loop from
        ' whatever value is left behind.
        ItemCount = 0
        Listx = 0
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ' Column c + 1 holds day c, and column 0 holds the name.
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0

        Namecx = 0
        ItemCount = 0
        Do Until Namecx = ComboBox1.Items.Count

            Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))


            Do Until ItemCount = ComboBox2.Items.Count
                ' A cell holding "#ERROR 448#" shows blank, but every day still gets a subitem, so
                ' each row has 33 cells in step with the 33 columns.
                If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then
                    item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                    ListView1.Columns(ItemCount + 1).Width = 50
                Else
                    item1.SubItems.Add("")
                End If
                ItemCount += 1

            Loop
            ItemCount = 0

            Namecx += 1
        Loop
        Namecx = 0
        ItemCount = 0
        Dim i2 As Integer

        ' All 33 columns are set to 50 wide and the name column is then fitted to its text; the
        ' loop after that sets date columns 1 to 31 again.
        Do Until i2 = ListView1.Columns.Count
            ListView1.Columns(i2).Width = 50

            i2 += 1
        Loop
        i2 = 0


        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)

        ListView1.Visible = True
        Dim T As Integer = 1
        Do Until T = ComboBox2.Items.Count
            ListView1.Columns(T).Width = 50

            T += 1
        Loop
        Button41.Visible = False
    End Sub

    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens a .rof file written by Save and shows it as after building a roster.
    ''' </summary>
    Private Sub OpenToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Roster Files|*.rof"
            .FileName = ""
        End With

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' Open and Save both use file number 1, and FileClose with no argument closes every
            ' file opened through FileOpen, this one included.
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
            ' Fields are read in the order Save writes them. The file holds no names, so its rows
            ' belong to Form1's names by position; EOF ends the reading of a shorter file.
            Input(1, Startdate)
            Input(1, Rostertitle)
            Input(1, Viewed)
            Input(1, FilterActive)
            Namecx = 0
            Do Until Namecx = FirstComboSelection Or EOF(1)
                Input(1, Filtered(Namecx))
                Namecx += 1
            Loop
            Namecx = 0
            ItemCount = 0
            Do Until Namecx = FirstComboSelection Or EOF(1)
                ' Each day reads two fields, cell text and then colour name, in the pair order
                ' Save writes, for up to 32 days per name.
                Do Until ItemCount = 32 Or EOF(1)
                    Input(1, Candidatesros(Namecx, ItemCount))
                    Input(1, Clrtext(Namecx, ItemCount))
                    ItemCount += 1
                Loop
                ItemCount = 0
                Namecx += 1
            Loop
            Namecx = 0
            ItemCount = 0
            FileClose()

            ' Rostertitle goes to TextBox3, which Save writes back as the title and also offers as
            ' the file name.
            TextBox3.Text = Rostertitle
            ' The due-items list from an earlier Button40 run is hidden because it belongs to the
            ' previous roster.
            ListBox1.Visible = False
            Button51.Visible = False
            ' Button28 rebuilds the names, dates and grid from the date in DateTimePicker3.
            DateTimePicker3.Value = Startdate
            Button28_Click(Nothing, Nothing)
            ' The filter buttons are left as ">>" or Unfilter leaves them.
            If FilterActive = 1 Then
                ' 416 is where Button48 sits while a filter is in use; 355 is the place for both
                ' buttons with no filter, which Unfilter and Refresh also set.
                Button48.Left = 416
                Button48.Visible = True
                Button49.Visible = True
            Else
                Button48.Visible = False
                Button49.Visible = False
                Button48.Left = 355
                Button49.Left = 355
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes TextBox6's text into the chosen name's cells starting at the chosen date. It then
    ''' lists any of that name's items in Dates that fall due by the end of the run, adding "*" to
    ''' the run's cells when there are any, and redraws the grid from Viewed with the filter and
    ''' colours.
    ''' </summary>
    Private Sub Button40_Click(sender As Object, e As EventArgs) Handles Button40.Click
        Dim answer As String
        ' Each missing choice shows a message, focuses the control and jumps to skipov at the end,
        ' leaving the cells and the grid unchanged.
        If ComboBox1.Text = "Choose name" Then
            MsgBox("Select a name", vbOKCancel, "Name Selection")
            ComboBox1.Focus()
            GoTo skipov
        ElseIf ComboBox2.Text = "Choose date" Then
            MsgBox("Select a date", vbOKCancel, "Date Selection")
            ComboBox2.Focus()
            GoTo skipov
        ElseIf TextBox1.Text = "" Then
            MsgBox("Enter number of days", vbOKCancel, "Days Entry")
            TextBox1.Focus()
            GoTo skipov
        End If


        ' An empty TextBox6 is accepted only when the user confirms that blanks are wanted;
        ' answering No returns focus to the box.
        If TextBox6.Text = "" Then
            answer = MsgBox("Do you want to insert a blank or blanks?", vbYesNo, "Location / Duty")
            If answer = MsgBoxResult.No Then
                TextBox6.Focus()
                Exit Sub
            End If
        End If

        Button40.Enabled = True
        Dim j As Integer = 1
        ListView1.Items.Clear()
        ' Every roster date is Startdate plus whole days, so this is the ComboBox2 index, whatever
        ' Viewed is; e.g. 4th entry (index 3) gives 3.
        ItemTotal = (DateDiff("d", Startdate, Rosterdates(ComboBox2.SelectedIndex), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
        DaysSinceStart = (DateDiff("d", Startdate, Today(), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

        ' namecx3 is the row, and itemv keeps the start offset because the write loop advances
        ' ItemTotal.
        Dim namecx3 As Integer = ComboBox1.SelectedIndex
        Dim itemv As Integer = ItemTotal
        Namecx = 0
        ItemCount = 0

        ' itemmx is one past the last day written. With a start offset of 3 and 5 in TextBox1,
        ' days 3 to 7 are written. Val reads only a leading number, so text that is not numeric
        ' gives 0 and an empty run.
        Dim itemmx As Integer = ItemTotal + Val(TextBox1.Text)
        ' ComboBox3 index 0 writes a single cell and leaves its colour as it was. Any other index
        ' writes the whole run and sets Clrtext and CellColors from ComboBox4's colour name.
        If ComboBox3.SelectedIndex = 0 Then
            Candidatesros(namecx3, ItemTotal) = TextBox6.Text
            itemmx = ItemTotal + 1

        Else
            Do Until ItemTotal = itemmx
                Candidatesros(namecx3, ItemTotal) = TextBox6.Text
                Clrtext(namecx3, ItemTotal) = ComboBox4.Text

                CellColors(namecx3, ItemTotal) = Color.FromName(ComboBox4.Text)
                ItemTotal += 1
            Loop
        End If

        ' ItemTotal goes back to the start offset so that the "*" loop below rewrites the same
        ' run.
        ItemTotal = (DateDiff("d", Startdate, Rosterdates(ComboBox2.SelectedIndex), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
        ListBox1.Visible = False
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Items due within this period for")
        ListBox1.Items.Add(LeftList(namecx3))
        ListBox1.Items.Add("")
        Dim i1 As Integer = 0
        ' Each of the name's SecondComboSelection items counts as due when its date is on or
        ' before the start date plus the day count; a start of 10/3 with 5 days sets the limit at
        ' 15/3.
        Do Until i1 = SecondComboSelection
            If Dates(namecx3, i1) <= Rosterdates(itemv).AddDays(Val(TextBox1.Text)) Then
                ' An entry equal to "12:00:00 AM" is passed over and marks nothing.
                If Dates(namecx3, i1) = "12:00:00 AM" Then

                Else

                    ' The first due item adds "*" to every cell of the run and leaves ItemTotal at
                    ' itemmx, so later due items skip this loop and only add their line to
                    ' ListBox1.
                    Do Until ItemTotal = itemmx
                        Candidatesros(namecx3, ItemTotal) = TextBox6.Text + "*"
                        If ComboBox3.SelectedIndex <> 0 Then
                            Clrtext(namecx3, ItemTotal) = ComboBox4.Text

                            CellColors(namecx3, ItemTotal) = Color.FromName(ComboBox4.Text)
                        End If
                        ItemTotal += 1
                    Loop

                    ' Each due line pairs the item's RightList caption with its date. Showing
                    ' ListBox1 also shows Button51, which hides them both again.
                    ListBox1.Items.Add(RightList(i1) + "          " + Dates(namecx3, i1))
                    ListBox1.Visible = True
                    Button51.Visible = True


                End If
            End If

            i1 += 1
        Loop
        i1 = 0

        ItemTotal = (DateDiff("d", Startdate, Rosterdates(ComboBox2.SelectedIndex), Microsoft.VisualBasic.FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))



        ListView1.Items.Clear()
        ' Columns start at Viewed, so the grid shows 32 - Viewed days; with Viewed 5 the first
        ' date column is day 5.
        Listx = Viewed
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")

        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = Viewed
        ItemCount = 0

        Namecx = 0
        ' With a filter on, only names whose Filtered flag is 1 get a row, and cell lookups still
        ' use the full name index Namecx.
        If FilterActive = 1 Then
            Do Until Namecx = ComboBox1.Items.Count
                If Filtered(Namecx) = 1 Then

                    Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))


                    Do Until ItemCount = ComboBox2.Items.Count
                        ' Days before Viewed get no subitem, so subitem 1 + ItemCount - Viewed
                        ' lines up with its column; for Viewed 5, day 7 goes to subitem 3. The
                        ' subitem must exist before its ForeColor is set.
                        If ItemCount >= Viewed Then

                            If Candidatesros(Namecx, ItemCount) = "#ERROR 448#" Then
                                item1.SubItems.Add("")
                            Else
                                item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                                ' If(..., "") hands Color.FromName an empty name in place of a
                                ' Nothing colour string. UseItemStyleForSubItems must be False for
                                ' a per-cell ForeColor to show.
                                CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)

                            End If

                        End If

                        ItemCount += 1

                    Loop
                    ItemCount = 0
                    Namecx += 1
                Else
                    Namecx += 1
                End If
            Loop
            Namecx = 0
            ItemCount = 0
        Else
            Do Until Namecx = ComboBox1.Items.Count

                Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))

                Do Until ItemCount = ComboBox2.Items.Count
                    If ItemCount >= Viewed Then
                        If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then

                            item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                            CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)


                            ListView1.Columns(ItemCount + 1 - Viewed).Width = 50
                        Else
                            item1.SubItems.Add("")
                        End If
                    End If

                    ItemCount += 1

                Loop
                ItemCount = 0
                Namecx += 1
            Loop
            Namecx = 0
            ItemCount = 0
        End If


        Dim i2 As Integer
        Do Until i2 = ListView1.Columns.Count
            ListView1.Columns(i2).Width = 50

            i2 += 1
        Loop
        i2 = 0


        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        ComboBox2.Text = "Choose date"
        TextBox2.Text = Dates(3, 2)

skipov:
    End Sub

    ''' <summary>
    ''' Hides the due-items list and this button once the user has read the list.
    ''' </summary>
    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        ListBox1.Visible = False
        Button51.Visible = False


    End Sub

    Private Sub NewStartDateToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim answer As String
        answer = MsgBox("This action will return this original roster pattern but will start from a date you will next be prompted to enter. If names have been filtered out, the new roster will filter these names again. Confirm you would like to continue?", vbYesNo, "Setting New Start Date")
        If answer = MsgBoxResult.Yes Then
            Button28.Visible = True
            DateTimePicker3.Visible = True
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation and then shows DateTimePicker3 and Button28 so the user can pick the
    ''' new first day; answering No changes nothing.
    ''' </summary>
    Private Sub NewStartDateToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles NewStartDateToolStripMenuItem.Click
        Dim answer As String
        answer = MsgBox("This action will return this original roster pattern but will start from a date you will next be prompted to enter. If names have been filtered out, the new roster will filter these names again. Confirm you would like to continue?", vbYesNo, "Setting New Start Date")
        ' Button28 is moved into the place left by the hidden Button41.
        If answer = MsgBoxResult.Yes Then
            Button28.Visible = True
            Button28.Left = 214
            DateTimePicker3.Visible = True
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Starts the same roster pattern from the date in DateTimePicker3. The cells, Viewed and the
    ''' filter are kept, since the cells are indexed by day offset from Startdate.
    ''' </summary>
    Private Sub Button28_Click(sender As Object, e As EventArgs)
        ' Button41 lists the names and rebuilds the 32 dates from DateTimePicker3; the names are
        ' cleared first so that none is listed twice.
        ComboBox1.Items.Clear()
        Button41_Click(sender, e)
        ComboBox1.Text = "Choose name"

        ' Button47 rebuilds the grid from the selected date with the filter and colours, so
        ' selecting Viewed keeps the days shown as they were.
        ComboBox2.SelectedIndex = Viewed
        Button47_Click(Nothing, Nothing)
        ComboBox2.Text = "Choose date"
        Button28.Visible = False
    End Sub


    ''' <summary>
    ''' Starts a filter with no names chosen. Every Filtered flag is cleared and FilterActive is
    ''' set, but the grid is not redrawn until Button48 adds the first name.
    ''' </summary>
    Private Sub FilterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FilterToolStripMenuItem.Click
        Dim i As Integer
        Do Until i = ComboBox1.Items.Count
            Filtered(i) = 0
            i += 1
        Loop
        i = 0
        ItemCount = 0
        Button48.Visible = True
        FilterActive = 1
        Button48.Visible = True



    End Sub

    ''' <summary>
    ''' Adds the chosen name to the filter and redraws the grid from Viewed on, showing only names
    ''' whose Filtered flag is 1. The date list is also rebuilt from Startdate.
    ''' </summary>
    Private Sub Button48_Click(sender As Object, e As EventArgs) Handles Button48.Click


        If ComboBox1.Text = "Choose name" Then
            MsgBox("Select a name", vbOKOnly, "Name Selection")

            Exit Sub
        End If

        ' Moving Button48 to 416 and showing Button49 puts both buttons in their filter-mode
        ' places.
        Button48.Left = 416
        Button49.Visible = True


        FilterActive = 1
        ' ComboBox1's index is the name's position in Filtered and Candidatesros, because
        ' ComboBox1 lists every name in LeftList order whether filtered or not.
        Filtered(ComboBox1.SelectedIndex) = 1
        Listx = Viewed
        Dim j As Integer = 1
        Dim k As Integer = 0
        ComboBox2.Items.Clear()
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))
        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            ComboBox3.Items.Add(ItemTotal)
            j += 1
            k += 1
            ItemTotal += 1
        Loop
        j = 1
        k = 0
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0
        ItemCount = 0
        ' Namecx is not reset here, so the row loop relies on it being 0 on entry.
        Do Until Namecx = ComboBox1.Items.Count
            If Filtered(Namecx) = 1 Then
                Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))
                Do Until ItemCount = ComboBox2.Items.Count
                    If ItemCount >= Viewed Then

                        If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then

                            item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                            CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)

                        Else
                            item1.SubItems.Add("")
                        End If
                    End If
                    ItemCount += 1

                Loop
                ItemCount = 0
                Namecx += 1
            Else : Namecx += 1
            End If
        Loop
        Namecx = 0
        ItemCount = 0

        Dim i2 As Integer
        Do Until i2 = ListView1.Columns.Count
            ListView1.Columns(i2).Width = 50

            i2 += 1
        Loop
        i2 = 0


        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        ' Putting "Choose name" back into the text makes the next click ask for a name again.
        ComboBox1.Text = "Choose name"

    End Sub

    ''' <summary>
    ''' Drops the chosen name from the filter and redraws the grid in the same way as Button48.
    ''' </summary>
    Private Sub Button49_Click(sender As Object, e As EventArgs) Handles Button49.Click


        If ComboBox1.Text = "Choose name" Then
            MsgBox("Select a name", vbOKOnly, "Name Selection")

            Exit Sub
        End If
        ' With a filter in use, ListView1 has one row per filtered name, so a single row means
        ' dropping it would leave the grid empty.
        If ListView1.Items.Count = 1 Then
            MsgBox("This is the last remaining name.", vbOKOnly, "Last Name")

            Exit Sub
        End If
        Button48.Left = 416

        Button49.Visible = True


        FilterActive = 1
        Filtered(ComboBox1.SelectedIndex) = 0
        Listx = Viewed
        Dim j As Integer = 1
        Dim k As Integer = 0
        ComboBox2.Items.Clear()
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))
        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            ComboBox3.Items.Add(ItemTotal)
            j += 1
            k += 1
            ItemTotal += 1
        Loop
        j = 1
        k = 0
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0
        ItemCount = 0
        Do Until Namecx = ComboBox1.Items.Count
            If Filtered(Namecx) = 1 Then
                Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))
                Do Until ItemCount = ComboBox2.Items.Count
                    If ItemCount >= Viewed Then

                        If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then

                            item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                            CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)

                        Else
                            item1.SubItems.Add("")
                        End If
                    End If
                    ItemCount += 1

                Loop
                ItemCount = 0
                Namecx += 1
            Else : Namecx += 1
            End If
        Loop
        Namecx = 0
        ItemCount = 0

        Dim i2 As Integer
        Do Until i2 = ListView1.Columns.Count
            ListView1.Columns(i2).Width = 50

            i2 += 1
        Loop
        i2 = 0


        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        ComboBox1.Text = "Choose name"

    End Sub

    Private Sub ViewPrintFromDateToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Makes the chosen date the first shown column; Viewed also sets the first printed column.
    ''' </summary>
    Private Sub Button47_Click(sender As Object, e As EventArgs) Handles Button47.Click
        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", vbOKOnly, "Date Selection")
            Exit Sub
        End If
        ' Viewed is kept across redraws and is written by Save and read by Open; Currentdate takes
        ' the same index.
        Viewed = ComboBox2.SelectedIndex

        Currentdate = ComboBox2.SelectedIndex
        Button47.Visible = False

        Dim k As Integer = 0
        Listx = Viewed

        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")


        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0

        ItemCount = 0
        Namecx = 0
        ' As in Button40, only filtered names are shown when FilterActive is 1, and each date
        ' column that receives text is set to 50 wide.
        If FilterActive = 1 Then
            Do Until Namecx = ComboBox1.Items.Count
                If Filtered(Namecx) = 1 Then
                    Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))
                    Do Until ItemCount = ComboBox2.Items.Count
                        If ItemCount >= Viewed Then
                            If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then
                                item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                                CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                                item1.UseItemStyleForSubItems = False
                                item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)
                                ListView1.Columns(ItemCount + 1 - Viewed).Width = 50
                            Else
                                item1.SubItems.Add("")
                            End If
                        End If
                        ItemCount += 1

                    Loop

                End If
                ItemCount = 0
                Namecx += 1

            Loop
            Namecx = 0
            ItemCount = 0
        Else

            Do Until Namecx = ComboBox1.Items.Count
                Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))

                Do Until ItemCount = ComboBox2.Items.Count
                    If ItemCount >= Viewed Then
                        If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then

                            item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                            CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))

                            item1.UseItemStyleForSubItems = False
                            item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)
                            ListView1.Columns(ItemCount + 1 - Viewed).Width = 50
                        Else
                            item1.SubItems.Add("")
                        End If
                    End If
                    ItemCount += 1

                Loop
                ItemCount = 0
                Namecx += 1
            Loop
            Namecx = 0
            ItemCount = 0
        End If

        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' The printer chosen in PrintDialog1 is copied back to PrintDocument1, and the page is set to
    ''' landscape before Print raises PrintPage.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click
        PrintDialog1.PrinterSettings = PrintDocument1.PrinterSettings
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.Print()

        End If

    End Sub

    ''' <summary>
    ''' Draws the whole roster on one page: the title, a header row of dates, and one row per shown
    ''' name starting from day Viewed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PageUnits(sender, e)

        Dim Nj As Integer
        Dim gridFont As Font
        gridFont = New System.Drawing.Font("ariel", 8, FontStyle.Regular)
        Dim titleFont As Font
        titleFont = New System.Drawing.Font("ariel", 14, FontStyle.Regular)
        Dim titleFontdate As Font
        titleFontdate = New System.Drawing.Font("ariel", 12, FontStyle.Regular)
        Dim name As Font
        name = New System.Drawing.Font("ariel", 10, FontStyle.Regular)
        Dim x As Integer
        Dim y As Integer
        ' d runs from Viewed to Viewed + 30, which is 31 date columns; with Viewed 0 days 0 to 30
        ' are printed and day 31 is not.
        Dim d As Integer = Viewed
        Dim t As Integer = d + 31
        Dim lastRow As Integer = Nj + 31

        ' Layout: the title sits at (30, 30), the header row at y 60 and the first name row at y
        ' 80, with rows 20 apart. Names start at x 30 and dates at x 200 in steps of 30, so the
        ' 31st column starts at x 1100.
        x = 30
        y = 30
        ' The limit counts ListView1's rows, which are only the filtered names when a filter is
        ' on, so filtering down to 30 or fewer names allows printing.
        If ListView1.Items.Count > 30 Then
            MsgBox("Too many candidates chosen for one A4 sheet, use the filter option to select 30 names", vbOKOnly, "Too Many Names Chosen")
            Exit Sub
        End If
        e.Graphics.DrawString(Rostertitle, titleFont, Brushes.Black, x, y)
        y += 30
        x = 30
        e.Graphics.DrawString("Name", gridFont, Brushes.Black, x, y)
        x = 200
        'Dates calendar for first row Dimension of array is 32 so need to amend loops when change dimension
        Do Until d = t
            e.Graphics.DrawString(Rosterdatest(d), gridFont, Brushes.Black, x, y)
            x += 30
            d += 1
        Loop
        y += 20
        x = 30
        Dim t1 As String
        'Names and rosters
        If FilterActive = 1 Then
            'Filter Option
            Do Until Nj = ComboBox1.Items.Count
                If Filtered(Nj) = 1 Then
                    e.Graphics.DrawString(ComboBox1.Items(Nj), gridFont, Brushes.Black, x, y)     'name calendar
                    x = 200
                    d = Viewed
                    Do Until d = t
                        t1 = Clrtext(Nj, d)
                        ' Only the seven colour names below are drawn. A cell whose Clrtext is any
                        ' other value, including empty, is not drawn.
                        Select Case t1
                            Case "Red"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Red, x, y)
                            Case "Orange"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Orange, x, y)
                            Case "Yellow"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Yellow, x, y)
                            Case "Blue"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Blue, x, y)
                            Case "Green"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Green, x, y)
                            Case "Black"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Black, x, y)
                            Case "Violet"
                                e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Violet, x, y)
                        End Select
                        x += 30
                        d += 1
                    Loop
                    ' y moves down only for printed names, so names left out by the filter leave
                    ' no gaps.
                    y += 20
                End If
                x = 30
                d = 0
                Nj += 1
            Loop
            Nj = 0
        Else
            Do Until Nj = ComboBox1.Items.Count
                e.Graphics.DrawString(ComboBox1.Items(Nj), gridFont, Brushes.Black, x, y)     'name calendar
                x = 200
                d = Viewed
                Do Until d = t
                    Dim t2 As String
                    t2 = Clrtext(Nj, d)
                    Select Case t2
                        Case "Red"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Red, x, y)
                        Case "Orange"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Orange, x, y)
                        Case "Yellow"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Yellow, x, y)
                        Case "Blue"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Blue, x, y)
                        Case "Green"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Green, x, y)
                        Case "Black"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Black, x, y)
                        Case "Violet"
                            e.Graphics.DrawString(Candidatesros(Nj, d), gridFont, Brushes.Violet, x, y)
                    End Select
                    x += 30
                    d += 1
                Loop
                x = 30
                d = 0
                Nj += 1
                y += 20
            Loop
            Nj = 0
        End If


    End Sub

    ''' <summary>
    ''' Writes the roster to a .rof file as comma-separated fields through Write, which quotes
    ''' strings and marks dates, so that Input in OpenToolStripMenuItem1 can read them back.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        With SaveFileDialog1
            .Title = "Save To File"
            .Filter = "Roster Files|*.rof"
            .OverwritePrompt = True
            ' TextBox3's title is offered as the file name and also becomes Rostertitle before it
            ' is written.
            .FileName = TextBox3.Text
        End With

        If SaveFileDialog1.ShowDialog = DialogResult.OK Then

            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

            Write(1, Startdate)


            Rostertitle = TextBox3.Text
            Write(1, Rostertitle)
            Write(1, Viewed)
            Write(1, FilterActive)
            Namecx = 0

            ' Field order is Startdate, Rostertitle, Viewed, FilterActive, one Filtered value per
            ' name, then each name's days. The Filtered count equals the number of names at save
            ' time, so a reader must know that count before the cells.
            Do Until Namecx = ComboBox1.Items.Count
                Write(1, Filtered(Namecx))
                Namecx += 1
            Loop
            Namecx = 0

            Namecountx = ListView1.Items.Count
            Namecx = 0
            ItemCount = 0

            ' Every name is written, filtered or not, with one text and colour pair per ComboBox2
            ' date, which is 32 per name after the usual rebuild.
            Do Until Namecx = ComboBox1.Items.Count

                Do Until ItemCount = ComboBox2.Items.Count

                    Write(1, Candidatesros(Namecx, ItemCount))

                    Write(1, Clrtext(Namecx, ItemCount))

                    ItemCount += 1

                Loop
                ItemCount = 0
                Namecx += 1
            Loop
            Namecx = 0
            ItemCount = 0
            FileClose()
        Else

            Exit Sub
        End If

    End Sub


    Private Sub ResetRosterToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Ends the filter: it clears every Filtered flag, hides the filter buttons and returns them to
    ''' 355, rebuilds the dates from Startdate and redraws all names from Viewed.
    ''' </summary>
    Private Sub UnFilterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnFilterToolStripMenuItem.Click
        FilterActive = 0
        Button48.Visible = False
        Button49.Visible = False
        Button48.Left = 355
        Button49.Left = 355

        'Next 4 lines reset filter to zero and restore 355 position for first filter button
        Dim i As Integer = 0
        Do Until i = ComboBox1.Items.Count
            Filtered(i) = 0
            i += 1
        Loop
        i = 0
        Dim n As Integer = 0

        ComboBox2.Items.Clear()
        Namecx = 0
        ItemCount = 0


        Dim j As Integer = 1
        Dim k As Integer = 0

        Rosterdates(0) = Startdate
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))

        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            ComboBox3.Items.Add(ItemTotal)

            j += 1
            k += 1
            ItemTotal += 1
        Loop
        j = 1
        k = 0
        Listx = Viewed
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0

        ItemCount = 0
        Do Until Namecx = ComboBox1.Items.Count
            Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))

            Do Until ItemCount = ComboBox2.Items.Count

                If ItemCount >= Viewed Then


                    If Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" Then

                        item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                        CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)


                        ListView1.Columns(ItemCount + 1 - Viewed).Width = 50
                    Else
                        item1.SubItems.Add("")
                    End If
                End If
                ItemCount += 1

            Loop
            ItemCount = 0
            Namecx += 1
        Loop


        Namecx = 0
        ItemCount = 0

        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Under Mono a placeholder text keeps the old entry selected; choosing it again keeps the placeholder.
        If ComboBox2.SelectedIndex <> -1 Then ComboBox2.Text = ComboBox2.SelectedItem

    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>
    ''' Closes the form only when the user answers Yes to having saved; nothing is saved here.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click_1(sender As Object, e As EventArgs)


        Dim answer As String

        answer = MsgBox("Have you saved all changes?", vbQuestion Or vbYesNo Or vbCritical, "Ensure Changes Are Saved")
        If answer = MsgBoxResult.Yes Then
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click

        Dim answer As String

        answer = MsgBox("Have you saved all changes?", vbQuestion Or vbYesNo Or vbCritical, "Ensure Changes Are Saved")
        ' NewToolStripMenuItem is the File menu's Exit item.
        If answer = MsgBoxResult.Yes Then
            Me.Close()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts a blank roster. It resets the title, Viewed and the filter, and blanks the cell text
    ''' and colour of the listed names across the 32 days. It then empties the names, dates and grid
    ''' and shows Button41 and the date picker, so the next roster is built from scratch.
    ''' </summary>
    Private Sub NewToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem1.Click
        DateTimePicker3.Value = Today()
        Rostertitle = ""
        TextBox3.Text = ""
        Viewed = 0

        FilterActive = 0
        Namecx = 0
        ComboBox2.Items.Clear()
        Namecx = 0
        ItemCount = 0


        Dim j As Integer = 1
        Dim k As Integer = 0

        ' Rosterdates is rebuilt here from the old Startdate; Button41 later replaces it with the
        ' picker's date.
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))

        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            ComboBox3.Items.Add(ItemTotal)

            j += 1
            k += 1
            ItemTotal += 1
        Loop
        j = 1
        k = 0
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop

        Do Until Namecx = ComboBox1.Items.Count
            Dim item1 As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namecx))

            Namecx += 1
        Loop

        Namecx = 0
        ItemCount = 0

        Do Until Namecx = ComboBox1.Items.Count
            Filtered(Namecx) = 0
            Namecx += 1
        Loop

        Namecx = 0

        Namecountx = ListView1.Items.Count
        Namecx = 0
        ItemCount = 0


        ' Cells are set to "" and not "#ERROR 448#", and both show as blank in every grid redraw.
        Do Until Namecx = ComboBox1.Items.Count

            Do Until ItemCount = ComboBox2.Items.Count
                Candidatesros(Namecx, ItemCount) = ""

                Clrtext(Namecx, ItemCount) = ""
                ItemCount += 1

            Loop
            ItemCount = 0
            Namecx += 1
        Loop
        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListBox1.Items.Clear()
        ' With ComboBox1 emptied, Button41 must run before any handler that walks the names.
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        Button28.Visible = False
        Button41.Visible = True
        DateTimePicker3.Visible = True
        DateTimePicker3.Value = Today()

    End Sub

    Private Sub Form8_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        TextBox2.Text = Dates(1, 2)

    End Sub

    ''' <summary>
    ''' Rebuilds the roster for all names. It ends any filter, reloads ComboBox1 from LeftList,
    ''' strips every "*" from the cells, adds the marks again for names with an overdue item, and
    ''' redraws from Viewed.
    ''' </summary>
    Private Sub RefreshToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RefreshToolStripMenuItem.Click

        FilterActive = 0
        Button48.Visible = False
        Button49.Visible = False
        Button48.Left = 355
        Button49.Left = 355

        'Next 4 lines reset filter to zero and restore 355 position for first filter button
        Dim i As Integer = 0
        Do Until i = FirstComboSelection
            Filtered(i) = 0
            i += 1
        Loop
        i = 0
        Dim n As Integer = 0

        ComboBox1.Items.Clear()
        Dim k7 As Integer = 0
        Do Until k7 = FirstComboSelection
            ComboBox1.Items.Add(LeftList(k7))
            k7 += 1
        Loop
        k7 = 0


        ComboBox2.Items.Clear()
        Namecx = 0
        ItemCount = 0
        Dim j As Integer = 1
        Dim k As Integer = 0

        Rosterdates(0) = Startdate
        Rosterdatest(0) = DateAndTime.Day(Rosterdates(0)) & "/" & Month(Rosterdates(0))

        ComboBox2.Items.Add(Rosterdatest(0))

        Do Until j = 32
            Rosterdates(j) = Rosterdates(k).AddDays(1)
            Rosterdatest(j) = DateAndTime.Day(Rosterdates(j)) & "/" & Month(Rosterdates(j))
            ComboBox2.Items.Add(Rosterdatest(j))
            ComboBox3.Items.Add(ItemTotal)
            j += 1
            k += 1
            ItemTotal += 1
        Loop
        j = 1
        k = 0
        Listx = Viewed
        ListView1.Columns.Clear()
        ListView1.Items.Clear()
        ListView1.Columns.Add("Name")
        Do Until Listx = ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(Listx))
            Listx += 1
        Loop
        Listx = 0
        ItemCount = 0
        ItemTotal = 0
        Namecx = 0

        ' The first pass removes every "*", so marks left by earlier Button40 runs do not carry
        ' over. If(..., "") lets a cell that was never set be tested without a Nothing string.
        Do Until Namecx = FirstComboSelection
            Do Until ItemTotal = ComboBox2.Items.Count
                If If(Candidatesros(Namecx, ItemTotal), "").Contains("*") Then
                    Candidatesros(Namecx, ItemTotal) = Candidatesros(Namecx, ItemTotal).Replace("*", "")
                End If
                ItemTotal += 1
            Loop

            ItemTotal = 0

            Namecx += 1
        Loop

        Dim dates0(1000, 1000) As Integer
        i = 0
        Namecx = 0
        Do Until Namecx = FirstComboSelection
            Do Until i = SecondComboSelection
                ' An item is overdue when its date is on or before Startdate, which is
                ' Rosterdates(0), and is not "12:00:00 AM". Each such item adds "*" to every one
                ' of the name's 32 cells, so "Day" becomes "Day*" and an unset cell becomes "*".
                ' ItemTotal is 0 on entry, as the strip pass leaves it.
                If Dates(Namecx, i) <= Rosterdates(0) Then
                    If Dates(Namecx, i) = "12:00:00 AM" Then
                    Else
                        Do Until ItemTotal = ComboBox2.Items.Count
                            ' "#ERROR 448#" is a cell never set, marked as an empty one.
                            Candidatesros(Namecx, ItemTotal) = Replace(Candidatesros(Namecx, ItemTotal), "#ERROR 448#", "") + "*"
                            ItemTotal += 1
                        Loop
                        ItemTotal = 0
                    End If
                End If
                i += 1
            Loop
            i = 0
            Namecx += 1
        Loop
        Namecx = 0
        Do Until Namecx = FirstComboSelection
            ' Rows are taken from LeftList directly and cover every name, since the filter has
            ' just been ended.
            Dim item1 As ListViewItem = ListView1.Items.Add(LeftList(Namecx))
            Do Until ItemCount = ComboBox2.Items.Count


                If ItemCount >= Viewed Then
                    ' A cell holding only "*" shows blank, so a name with an overdue item shows
                    ' stars only on days that already had text.
                    If Candidatesros(Namecx, ItemCount) <> "" And Candidatesros(Namecx, ItemCount) <> "#ERROR 448#" And Candidatesros(Namecx, ItemCount) <> "*" Then

                        item1.SubItems.Add(Candidatesros(Namecx, ItemCount))
                        CellColors(Namecx, ItemCount) = Color.FromName(If(Clrtext(Namecx, ItemCount), ""))
                        item1.UseItemStyleForSubItems = False
                        item1.SubItems(1 + ItemCount - Viewed).ForeColor = CellColors(Namecx, ItemCount)
                        ListView1.Columns(ItemCount + 1 - Viewed).Width = 50
                    Else
                        item1.SubItems.Add("")
                    End If
                End If
                ItemCount += 1
            Loop
            ItemCount = 0

            Namecx += 1
        Loop
        Namecx = 0

        ItemCount = 0

        ListView1.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    ''' <summary>
    ''' Copies the chosen item into ComboBox1.Text, as ComboBox2's handler does, and then copies the
    ''' selection into the four public fields.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedIndex <> -1 Then ComboBox1.Text = ComboBox1.SelectedItem
        Removename = ComboBox1.SelectedIndex
        Insertname = ComboBox1.SelectedIndex
        Removenamet = ComboBox1.SelectedItem
        Insertnamet = ComboBox1.SelectedItem
    End Sub


    Private Sub Button6_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs)

    End Sub

End Class
