' Renames a name or an item, opens the schedule entry fields for a chosen name and item, starts a
' blank roster, and prints the schedule held in ListView2. Both rename handlers replace the entry
' in ComboBox1 or ComboBox2 and its parallel array, then rebuild ListView1 with one row per active
' name and one column per item, each due date colored against today and WarningMonths. Namec,
' Itemc and List are shared form-level indices that each loop expects at zero and resets to zero
' when done. PrintPage keeps Linesprinted between calls to split ListView2 into pages of 30 rows.
Partial Public Class Form1
    Inherits Form

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        ' InputBox returns an empty string both when the box is left blank and when Cancel is
        ' pressed, so either way the edit buttons are hidden and nothing is renamed.
        Dim name = InputBox("Enter new name", "Name Change")
        If name = "" Then
            Button3.Visible = False
            Button6.Visible = False
            Button14.Visible = False
            Button19.Visible = False
            Exit Sub
        End If

        ' Position of the name being renamed; the same index addresses Candidate, Namestatus and
        ' the first dimension of Dates and Datess, so the grid rows stay aligned with the combo
        ' list.
        Dim index = ComboBox1.SelectedIndex

        Namec = 0
        Itemc = 0


        ' Snapshots every current name into Oldname before the change, so the previous names stay
        ' available after the combo entry is replaced.
        Do Until Namec = ComboBox1.Items.Count
            Oldname(Namec) = ComboBox1.Items(Namec)
            Namec += 1
        Loop

        Namec = 0


        ' Removing and then inserting at the same index swaps the text in place without moving any
        ' other name.
        ComboBox1.Items.RemoveAt(index)
        ComboBox1.Items.Insert(index, name)
        Candidate(index) = name

        'List name array updates combobox1 adding items



        ListView1.Items.Clear()
        ' The grid is rebuilt from scratch: column 0 holds names and each ComboBox2 item becomes
        ' one further column, so item Itemc lands in column Itemc + 1.
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")

        ' List is a form-level counter; this loop depends on it being zero on entry, which the
        ' reset after the loop keeps true for the next rebuild.
        Do Until List = ComboBox2.Items.Count

            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List += 1
        Loop

        List = 0

        'list items from combobox2 to  listview column headers

        Do Until Namec = ComboBox1.Items.Count

            ' Names with status 1 get no row at all; Namec still advances so the remaining rows
            ' keep reading the right array index.
            If Namestatus(Namec) = 1 Then

                Namec += 1

            Else


                Dim lvitem As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                'list names from combobox1..for this name loop through all items in combo list two
                Do Until Itemc = ComboBox2.Items.Count
                    ' A Dates entry still holding the default midnight value counts as not set and
                    ' yields an empty cell, so each row still has one cell per column.
                    If Dates(Namec, Itemc) <> "12:00:00 AM" Then 'if date for item is not 0 then

                        ' Red when the due date is today or earlier.
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then '<date and not zero is less than or equal to toyday

                                lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                lvitem.UseItemStyleForSubItems = False 'listview items are shown if <=toyday months only
                                ' Subitem 0 is the name, so the cell for item Itemc is subitem
                                ' Itemc + 1; the per-cell color only shows because
                                ' UseItemStyleForSubItems was turned off.
                                lvitem.SubItems(Itemc + 1).ForeColor = Color.Red 'past due dates die or expired


                            Else
                                lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                lvitem.UseItemStyleForSubItems = False 'listview items are shown if <=toyday months only
                                lvitem.SubItems(Itemc + 1).ForeColor = Color.Red 'past due dates die or expired

                            End If ' format dates shows full cal otherwise only months and years
                        Else
                            ' Orange when the due date lies ahead but within WarningMonths. With
                            ' WarningMonths = 3 and a date two months away, the date minus 3
                            ' months is a month ago, today is after it and before the date, so the
                            ' cell is orange; a date five months away fails the first test and
                            ' falls to green.
                            If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                'listview items show if today is later than date minus warning months and earlier than date then in
                                'this zone and show orange, period before due but need scheduling i.e. due 3 or 6months before due date depending
                                'on set point
                                If Formatdate(Itemc) = "Yes" Then

                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Orange

                                Else
                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Orange


                                End If
                            Else
                                'letcory = orange ie ready for scheduling then show all entries in between labeled green

                                If Formatdate(Itemc) = "Yes" Then

                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Green


                                Else
                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Green


                                End If
                            End If

                        End If


                    Else
                        lvitem.SubItems.Add(("")) ''if date is 0 then leave all blank



                    End If

                    ' Itemc is reset after each row so the next name starts again at the first
                    ' item column.
                    Itemc += 1


                Loop

                Itemc = 0

                Namec += 1
            End If

        Loop

        Namec = 0

        ' Sizes every column to its header first; the loop below then overrides the width of
        ' inactive item columns.
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        Do Until Itemc = ComboBox2.Items.Count

            ' Items with status 1 keep their column so indices stay aligned, but a width of zero
            ' hides it.
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)

            End If
            Itemc += 1
        Loop
        Itemc = 0

        ' Opens the name list and resets the prompt so the user picks a name again after the
        ' rename.
        ComboBox1.DroppedDown = True
        ComboBox1.Text = "Choose name"

        Button3.Visible = False
        Button6.Visible = False
        Button14.Visible = False
        Button19.Visible = False
        Button1.Visible = False ' hides schedule items pending instructions
        Button16.Visible = False

        Label3.Visible = False
        DateTimePicker1.Visible = False
        'reset listview for item review and scheduling to original and unselected

        FirstComboSelection = ComboBox1.Items.Count
        index = 0

        ' Rebuilds LeftList from the renamed combo, removing every " - " from each entry.
        Do Until index = FirstComboSelection
            LeftList(index) = ComboBox1.Items(index)
            If LeftList(index).Contains(" - ") Then
                LeftList(index) = LeftList(index).Replace(" - ", "")

            End If

            index += 1
        Loop
        index = 0


    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Same path as the name rename, applied to ComboBox2 and the Check array; an empty or
        ' cancelled input hides the item edit buttons and leaves everything as it was.
        Dim item = InputBox("Enter new item", "Item Title Change")

        If item = "" Then
            Button4.Visible = False
            Button7.Visible = False
            Button15.Visible = False
            Button20.Visible = False
            Exit Sub
        Else


        End If

        Dim i As Integer
        Dim p As Integer
        Dim hg As Integer


        Dim index = ComboBox2.SelectedIndex

        Namec = 0
        Itemc = 0


        ' Keeps the previous titles in Olditem before the selected one is replaced.
        Do Until Itemc = ComboBox2.Items.Count
            Olditem(Itemc) = ComboBox2.Items(Itemc)
            Itemc += 1
        Loop

        Namec = 0
        Itemc = 0

        ComboBox2.Items.RemoveAt(index)
        ComboBox2.Items.Insert(index, item)
        ' Check holds item titles in the same order as ComboBox2, so it is updated at the same
        ' index.
        Check(index) = item

        'List name array updates combobox1 adding items



        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")

        ' Same grid rebuild as after a name rename, so the new title shows as its column header.
        Do Until List = ComboBox2.Items.Count

            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List += 1
        Loop

        List = 0

        'list items from combobox2 to  listview column headers

        Do Until Namec = ComboBox1.Items.Count

            If Namestatus(Namec) = 1 Then

                Namec += 1

            Else


                Dim lvitem As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                'list names from combobox1..for this name loop through all items in combo list two
                Do Until Itemc = ComboBox2.Items.Count
                    If Dates(Namec, Itemc) <> "12:00:00 AM" Then 'if date for item is not 0 then

                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then '<date and not zero is less than or equal to toyday

                                lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                lvitem.UseItemStyleForSubItems = False 'listview items are shown if <=toyday months only
                                lvitem.SubItems(Itemc + 1).ForeColor = Color.Red 'past due dates die or expired


                            Else
                                lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                lvitem.UseItemStyleForSubItems = False 'listview items are shown if <=toyday months only
                                lvitem.SubItems(Itemc + 1).ForeColor = Color.Red 'past due dates die or expired

                            End If ' format dates shows full cal otherwise only months and years
                        Else
                            ' Same red, orange and green rule as in the name rename handler.
                            If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                'listview items show if today is later than date minus warning months and earlier than date then in
                                'this zone and show orange, period before due but need scheduling i.e. due 3 or 6months before due date depending
                                'on set point
                                If Formatdate(Itemc) = "Yes" Then

                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Orange

                                Else
                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Orange


                                End If
                            Else
                                'letcory = orange ie ready for scheduling then show all entries in between labeled green

                                If Formatdate(Itemc) = "Yes" Then

                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Green


                                Else
                                    lvitem.SubItems.Add((Datess(Namec, Itemc)))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Green


                                End If
                            End If

                        End If


                    Else
                        lvitem.SubItems.Add((""))

                        ''if date is 0 then leave all blank


                    End If

                    Itemc += 1


                Loop

                Itemc = 0

                Namec += 1
            End If

        Loop

        Namec = 0

        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        Do Until Itemc = ComboBox2.Items.Count

            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)

            End If


            Itemc += 1
        Loop

        Itemc = 0



        Button4.Visible = False
        Button7.Visible = False
        Button15.Visible = False
        Button20.Visible = False
        Button1.Visible = False
        Button16.Visible = False
        ' hides schedule items pending instructions

        Label3.Visible = False
        DateTimePicker1.Visible = False
        'reset listview for item review and scheduling to original and unselected

        i = ComboBox1.SelectedIndex

        p = ComboBox2.SelectedIndex

        ComboBox2.DroppedDown = True


        hg = 0

        ' Copies the item titles into RightList without " - "; the loop runs up to
        ' SecondComboSelection, so that count must not exceed the number of ComboBox2 items.
        Do Until hg = SecondComboSelection
            RightList(hg) = ComboBox2.Items(hg)
            If RightList(hg).Contains(" - ") Then
                RightList(hg) = RightList(hg).Replace(" - ", "")

            End If
            hg += 1
        Loop
        hg = 0


        ComboBox2.Text = "Choose item"


    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click

        ' Refuses to open the scheduling fields when either the selected item or the selected name
        ' has status 1, hiding this button instead.
        If Itemstatus(ComboBox2.SelectedIndex) = 1 Then
            MsgBox("The item selected is not active", , "Item Not Active")
            Button16.Enabled = False
            Button16.Visible = False
        Else

            If Namestatus(ComboBox1.SelectedIndex) = 1 Then
                MsgBox("The name selected is not active", , "Name Not Active")
                Button16.Enabled = False
                Button16.Visible = False
            Else

                Button1.Visible = True

                Dim ans As String = ""
                TextBox1.Text = (Datess(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex))

                ' When Datess holds the text #ERROR 448#, "Not entered" is shown instead.
                If Datess(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex) = "#ERROR 448#" Then
                    TextBox1.Text = "Not entered"
                Else
                    TextBox1.Text = Datess(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex)
                End If


                ' A Datedone equal to the default midnight value means no completion is on record;
                ' the user is then asked whether to go on, and No leaves the form as it stands.
                If Datedone(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex) <> "12:00:00 AM" Then 'if date is there show it
                    TextBox4.Text = Datedone(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex)
                Else 'if date is not shown then there is no record of this test, ask whether to add an item if not then do nothing
                    ans = MsgBox("No record found of this item being completed, do you want to schedule or review the current schedule for this item?", MsgBoxStyle.YesNo, "No Record Found")
                    If ans = vbNo Then Exit Sub
                    Button16.Enabled = False

                    ' A schedule text of exactly "1/1" ends the handler here, before the entry
                    ' fields are cleared and shown.
                    Select Case Datess(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex)
                        Case = "1/1"
                            Exit Sub

                    End Select




                    'allows the entry of a schedule




                    Button39.Visible = False

                    TextBox4.Visible = True
                    TextBox1.Visible = True
                    TextBox3.Visible = True
                    TextBox1.Text = ""
                    TextBox4.Text = ""
                    TextBox3.Text = ""
                    Label2.Visible = True
                    Label4.Visible = True
                    Button16.Enabled = False
                    Button1.Visible = False
                    Button31.Visible = True

                End If

                If Button29.Visible = True Then
                    DateTimePicker1.Visible = True
                    Label3.Visible = True
                Else
                    DateTimePicker1.Visible = False
                    Label3.Visible = False
                End If
                TextBox3.Enabled = True

                ' These settings run whatever the branches above chose, so the scheduling fields
                ' and their labels end up visible.
                Button31.Visible = True
                DateTimePicker1.Visible = True
                Label3.Visible = True
                Label3.Text = "Date Scheduled"
                Label2.Visible = True
                Label4.Visible = True
                TextBox4.Visible = True
                TextBox1.Visible = True
                Button16.Enabled = False

                TextBox3.Visible = True

                ' The same #ERROR 448# text in Trainer leaves the trainer box empty.
                If Trainer(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex) = "#ERROR 448#" Then
                    TextBox3.Text = ""

                Else
                    TextBox3.Text = Trainer(ComboBox1.SelectedIndex, ComboBox2.SelectedIndex)
                End If


                ' The "*" and "> " markers are removed only from the displayed text; Datess keeps
                ' them and they are tested again at the end.
                If TextBox1.Text.Contains("*") Then
                    TextBox1.Text = Replace(TextBox1.Text, "*", "")
                End If

                If TextBox1.Text.Contains("> ") Then
                    TextBox1.Text = Replace(TextBox1.Text, "> ", "")
                End If


                Label6.Visible = True

                Button24.Visible = True
                Label5.Visible = False
                DateTimePicker2.Visible = False
                Button10.Visible = False

                Button27.Visible = False

                Button29.Visible = False


                Dim index = ComboBox1.SelectedIndex
                Dim i = ComboBox2.SelectedIndex

                ' Visibility is toggled several times below; only the last setting of each control
                ' counts, so Button31 ends visible as ENTER and Label3 and DateTimePicker1 end
                ' visible.
                Button27.Visible = True

                GroupBox1.Visible = True
                RadioButton1.Visible = True
                RadioButton2.Visible = True
                Label3.Visible = False
                DateTimePicker1.Visible = False
                Button31.Visible = False
                Button1.Visible = False
                Button27.Visible = False
                RadioButton1.Checked = True
                Button31.Visible = True
                Button31.Text = "ENTER"
                Label3.Visible = True
                DateTimePicker1.Visible = True

                ' Button27 is offered only when a trainer is already recorded.
                If TextBox3.Text = "" Then
                    Button27.Visible = False

                Else
                    Button27.Visible = True

                End If

                ' Appending "" turns a Nothing entry into an empty string so Contains can be
                ' called; an entry marked with "*" or "> " locks the choice to RadioButton3.
                If (Datess(index, i) & "").Contains("*") Then
                    RadioButton1.Enabled = False
                    RadioButton2.Enabled = False
                    RadioButton3.Checked = True
                End If
                If (Datess(index, i) & "").Contains("> ") Then
                    RadioButton1.Enabled = False
                    RadioButton2.Enabled = False
                    RadioButton3.Checked = True
                End If

            End If
        End If
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub DetailsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetailsToolStripMenuItem.Click
        Form2.Show()

    End Sub

    Private Sub CreateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateToolStripMenuItem.Click
        Form3.Show()
    End Sub

    Private Sub Button17_Click_1(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The arrays are cleared before the combo boxes are emptied, because every loop here is
    ''' bounded by the combo item counts; emptying the combos first would leave those loops with
    ''' nothing to do.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click

        Namec = 0
        Roster = 0
        ItemTotal = 0
        Startdate = "12:00:00 AM"

        Do Until Namec = ComboBox1.Items.Count
            ' This inner loop relies on Itemc being zero when the handler starts; after each name
            ' it is reset. Per-item arrays such as Formatdate and Check are written on every pass,
            ' so they end up cleared for every item index.
            Do Until Itemc = ComboBox2.Items.Count
                SchDate(Namec, Itemc) = ""
                Candidate(Namec) = ""
                SchDate(Namec, Itemc) = ""
                Expired(Namec, Itemc) = ""
                Dates(Namec, Itemc) = "12:00:00 AM"
                Datess(Namec, Itemc) = "12:00:00 AM"
                Datedone(Namec, Itemc) = "12:00:00 AM"
                Formatdate(Itemc) = ""
                Check(Itemc) = ""
                Validity(Itemc) = Nothing
                Interval(Itemc) = 0
                Sheddetailsx(Namec, Itemc) = ""
                DateScehduledxx(Namec, Itemc) = "12:00:00 AM"
                Candidatesros(Namec, Itemc) = ""
                Trainer(Namec, Itemc) = ""
                Itemc += 1
            Loop

            Itemc = 0
            Namec += 1
        Loop
        Namec = 0
        Do Until Namec = ComboBox1.Items.Count
            Namestatus(Namec) = 0
            Namec += 1
        Loop
        Namec = 0

        Do Until Itemc = ComboBox2.Items.Count

            Itemstatus(Itemc) = 0
            Itemc += 1
        Loop

        Itemc = 0
        Removeitem = 0
        Insertitem = 0
        SchMonths = 0

        ' LeadDays and WarningMonths start at 1 on a new roster, so the orange band covers the
        ' month before each due date.
        LeadDays = 1

        WarningMonths = 1

        ListView1.Items.Clear()
        ListView2.Items.Clear()
        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")
        TextBox2.Text = ""
        Button9.Visible = False
        Button22.Visible = False
        TextBox7.Text = ""
        Tasks = ""
        ' Passing Nothing for sender and e runs that handler as if its button had been clicked.
        Button24_Click_1(Nothing, Nothing)
    End Sub

    Private Sub PrintDialog1_Disposed(sender As Object, e As EventArgs) Handles PrintDialog1.Disposed

    End Sub

    Private Sub PrintDialog1_HelpRequest(sender As Object, e As EventArgs) Handles PrintDialog1.HelpRequest

    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        PageUnits(sender, e)


        Dim Font1 As Font = New Font("ariel", 8, FontStyle.Regular)
        Dim Font2 As Font = New Font("ariel", 14, FontStyle.Regular)
        Dim Font3 As Font = New Font("ariel", 12, FontStyle.Regular)
        Dim Font4 As Font = New Font("ariel", 10, FontStyle.Regular)

        Dim Header As String
        Header = DatePart(DateInterval.Day, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, Me.DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, Me.DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, Me.DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, Me.DateTimePicker2.Value)



        Dim x As Integer
        Dim y As Integer

        ' ListView2 rows are drawn 30 to a page, 15 units apart, from Linesprinted on.
        e.HasMorePages = False
        Dim TotalPage As Integer
        mPageNumber += 1


        ' Ceiling rounds up so a partial final page counts: 61 rows give 3 pages.
        TotalPage = Math.Ceiling(ListView2.Items.Count / 30)

        ' Dateprint shows the range from DateTimePicker1 to DateTimePicker2 as day/month/year,
        ' built from DatePart values with no leading zeros.
        Dateprint = DatePart(DateInterval.Day, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, Me.DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, Me.DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, Me.DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, Me.DateTimePicker2.Value)

        ' Title and print date share the top line at x 30 and x 430; each header line steps y by
        ' 30, so the column titles sit at y 90 and the first data row at y 120.
        x = 30
        y = 30
        e.Graphics.DrawString("Training Schedule", Font3, Brushes.Black, x, y)
        x = x + 400
        e.Graphics.DrawString(Today, Font3, Brushes.Black, x, y)
        x = 30
        y = y + 30
        e.Graphics.DrawString(Dateprint, Font3, Brushes.Black, x, y)
        x = 30
        y = y + 30

        e.Graphics.DrawString("Due", Font4, Brushes.Black, x, y)
        x = x + 400
        e.Graphics.DrawString("Scheduled Trainer and Details", Font4, Brushes.Black, x, y)
        x = 30
        y = y + 30

        Dim pr As ListViewItem
        For Each pr In ListView2.Items
            ' Rows outside the current 30-row window are skipped, so each call draws only indices
            ' Linesprinted through Linesprinted + 29.
            If pr.Index < Linesprinted Or pr.Index >= Linesprinted + 30 Then Continue For

            e.Graphics.DrawString(pr.Text.ToString, Font4, Brushes.Black, x, y)
            x = x + 400
            ' Each row prints its text in the left column and its first subitem at x 430, so every
            ' ListView2 row needs at least one subitem.
            e.Graphics.DrawString(pr.SubItems(1).Text, Font4, Brushes.Black, x, y)
            y += 15
            x = 30

        Next
        ' With 65 rows, the first call prints 0 to 29 and sets 30, so more pages follow; the
        ' second prints 30 to 59 and sets 60; the third prints 60 to 64 and sets 90, which is not
        ' below 65, so printing stops and Linesprinted returns to 0 for the next job.
        Linesprinted = Linesprinted + 30
        If Linesprinted < ListView2.Items.Count Then e.HasMorePages = True Else Linesprinted = 0
        ' The fonts are created on every page, so each call disposes its own set before returning.
        Font1.Dispose() : Font2.Dispose() : Font3.Dispose() : Font4.Dispose()

    End Sub

    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Dim ans As String
        ' Choosing Yes for black text stores Prcolour "No"; any other answer stores "Yes".
        ans = MsgBox("Print with black text?", MsgBoxStyle.YesNo, "Print Option")

        Select Case ans
            Case = vbYes
                Prcolour = "No"
            Case Else
                Prcolour = "Yes"


        End Select
        ' The dialog opens with the document's current printer settings and, on OK, hands the
        ' chosen ones back; landscape is set after that so it applies to the chosen printer. Print
        ' then raises PrintPage once per page for as long as HasMorePages is left true.
        Me.PrintDialog1.PrinterSettings = Me.PrintDocument1.PrinterSettings
        If Me.PrintDialog1.ShowDialog = DialogResult.OK Then
            Me.PrintDocument1.PrinterSettings = Me.PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Landscape = True
            Me.PrintDocument1.Print()
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        ' The program exits only on Yes; No returns without changing anything.
        Dim ans = MsgBox("Have you saved all changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.Question, "Ensure Changes Are Saved")
        If ans = vbYes Then Application.Exit() Else Exit Sub

    End Sub


End Class
