' Form1's scheduling panel stores reminders, schedules and comments for a chosen staff name
' (ComboBox1) and course item (ComboBox2) in arrays indexed by the two selected indexes, and
' repaints ListView1 as a name-by-item grid of due dates. The ENTER button routes by radio button:
' the reminder path appends "<" to the cell's Datess text, the schedule path appends "*", and the
' comment path goes to Button32_Click_1. The radio button handlers choose which panel controls
' show before ENTER is pressed. Clearing everything wipes the per-cell schedule data, rebuilds
' each Datess text from its Dates value so the markers go, and repaints the grid the same way. The
' grid loops share the form fields List, Namec and Itemc as counters, which must be 0 on entry and
' are put back to 0 after each loop.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores a reminder for the selected name and item, closes the entry panel and repaints the
    ''' grid. It is reached through Button31_Click when RadioButton2 is checked and reads the combo
    ''' indexes itself, so both combos must still have a selection; an index of -1 would fall
    ''' outside the arrays.
    ''' </summary>
    Private Sub Button38_Click(sender As Object, e As EventArgs) Handles Button38.Click
        Button31.Visible = False
        DateTimePicker1.Visible = False
        Label3.Visible = False
        Label3.Text = "Date Completed"
        Button1.Visible = False
        Dim Choice As String
        Dim i, k As Integer
        i = ComboBox1.SelectedIndex
        k = ComboBox2.SelectedIndex
        ' TextBox3 holds the typed trainer text; it is saved here and saved again further down
        ' once the reminder date has been appended to it.
        Trainer(i, k) = TextBox3.Text
        ' With vbOKOnly the box offers only OK, so the reminder date is stored once the box
        ' closes.
        Choice = MsgBox(ComboBox1.SelectedItem & "   " & ComboBox2.SelectedItem & "  A reminder will be set for " & DateTimePicker1.Value, vbOKOnly, "Reminder Date Entry")
        If Choice = vbOK Then
            DateScehduledxx(i, k) = DateTimePicker1.Value
            TextBox6.Text = DateScehduledxx(i, k)
        Else
            Exit Sub
        End If
        ' Appending the date here means the Sheddetailsx summary and the second Trainer save both
        ' carry it.
        TextBox3.Text = TextBox3.Text + "  " + DateScehduledxx(i, k)
        TextBox3.Enabled = True
        Sheddetailsx(i, k) = ComboBox1.SelectedItem & "  " & ComboBox2.SelectedItem & "  due by: " & TextBox1.Text & "     Trainer and scheduling details: " & TextBox3.Text
        ' A trailing "<" marks this cell's display text as holding a reminder; the clear-all menu
        ' removes it by rebuilding Datess from Dates.
        Datess(i, k) = Datess(i, k) + "<"
        i = ComboBox1.SelectedIndex
        k = ComboBox2.SelectedIndex
        Trainer(i, k) = TextBox3.Text
        Button29.Visible = False
        ' Schedulename and Scheduleitem keep the combo text, not the index, of the cell that holds
        ' the reminder.
        Schedulename(i, k) = ComboBox1.SelectedItem
        Scheduleitem(i, k) = ComboBox2.SelectedItem

        ' The combos go back to their prompt text so the next entry starts from a fresh choice of
        ' name and item.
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
        ' The grid is rebuilt from scratch: column 0 is the name, then one column per ComboBox2
        ' item in the same order, so item k lands in column k + 1.
        ListView1.Items.Clear()

        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")

        'Load the course items as new columns 
        Do Until List = ComboBox2.Items.Count

            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items.Item(List))
            List = List + 1
        Loop
        ' List is a form field used as the column counter; it must be 0 when the loop starts and
        ' is reset here for the next rebuild.
        List = 0
        ' Namec and Itemc are also form fields; names whose Namestatus is 1 get no row, and the
        ' skip still advances Namec so the loop ends.
        Do Until Namec = ComboBox1.Items.Count 'Check whether a staff has left this school and take them off the staff and the schedule list


            If Namestatus(Namec) = 1 Then
                Namec = Namec + 1

            Else

                Dim LI As ListViewItem

                ' Subitem 0 is the name itself, so each item's cell is appended in order and later
                ' addressed as Itemc + 1.
                LI = ListView1.Items.Add(ComboBox1.Items.Item(Namec))

                Do Until Itemc = ComboBox2.Items.Count
                    ' Dates holds Date values; comparing with "12:00:00 AM" picks out the default,
                    ' unset date, whose cell stays empty.
                    If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                        ' A due date of today or earlier turns the cell red, whichever Formatdate
                        ' branch adds the text.
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                LI.SubItems.Add(Datess(Namec, Itemc))
                                ' UseItemStyleForSubItems must be False, or the row's style
                                ' overrides the per-cell ForeColor and no colour shows.
                                LI.UseItemStyleForSubItems = False
                                LI.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                LI.SubItems.Add(Datess(Namec, Itemc))
                                LI.UseItemStyleForSubItems = False
                                LI.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If
                        Else
                            ' Orange covers the WarningMonths before the due date, both ends
                            ' excluded: with WarningMonths 2 and a due date on the 15th of a
                            ' month, the cell is orange from the 16th two months earlier up to the
                            ' day before the due date, and green on any earlier day.
                            If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                If Formatdate(Itemc) = "Yes" Then
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Orange
                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If
                    Else
                        ' An empty cell is still added so later cells stay aligned with column
                        ' Itemc + 1.
                        LI.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                Loop
                Itemc = 0
                Namec = Namec + 1
            End If

        Loop
        Namec = 0 'Loop terminates when there are no more names to be entered
        ' All columns are first fitted to their headers, then items with Itemstatus 1 are
        ' collapsed to width 0, so their column keeps its place and the Itemc + 1 indexing still
        ' holds.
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

        Button4.Visible = False
        Button7.Visible = False

        Button15.Visible = False
        Button20.Visible = False
        Button1.Visible = False
        Label3.Visible = False
        DateTimePicker1.Visible = False
    End Sub

    ''' <summary>
    ''' ENTER stores what the checked radio button says for the chosen name and item: a reminder
    ''' (Button38's body), a comment (Button32_Click_1's body) or a schedule, then closes the panel.
    ''' </summary>
    Private Sub Button31_Click(sender As Object, e As EventArgs) Handles Button31.Click
        ' Only the schedule branch below uses these indexes.
        Dim i As Integer = ComboBox1.SelectedIndex
        Dim k As Integer = ComboBox2.SelectedIndex
        If RadioButton2.Checked Then
            Button38_Click(sender, e)
        ElseIf RadioButton3.Checked Then
            Button32_Click_1(sender, e)
        Else
            ' A schedule is stored as Button38 stores a reminder, with the "*" marker that Search,
            ' Review Upcoming and Schedule Report test. The reviews turn "has been" into "was".
            DateScehduledxx(i, k) = DateTimePicker1.Value
            ' Trainer becomes the typed text plus the schedule date, and that combined text is
            ' what Sheddetailsx embeds.
            Trainer(i, k) = TextBox3.Text & "  has been scheduled for " & DateScehduledxx(i, k)
            Sheddetailsx(i, k) = ComboBox1.SelectedItem & "  " & ComboBox2.SelectedItem & "  due by: " & TextBox1.Text & "     Trainer and scheduling details: " & Trainer(i, k)
            Datess(i, k) = Datess(i, k) & "*"
            Schedulename(i, k) = ComboBox1.SelectedItem
            Scheduleitem(i, k) = ComboBox2.SelectedItem
            Label3.Text = "Date Completed"
            MsgBox(ComboBox1.SelectedItem & "   " & ComboBox2.SelectedItem & "  has been scheduled for " & DateScehduledxx(i, k), vbOKOnly, "Schedule Date Entry")
            Button36_Click_1(sender, e)
        End If
        ' Button24_Click_1 runs whichever branch was taken.
        Button24_Click_1(sender, e)
    End Sub

    Private Sub Button39_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Prepares the panel for a schedule entry: ENTER and the date picker are shown, and Button27
    ''' only when TextBox3 already has text. The handler does not test Checked, so it also runs when
    ''' RadioButton1 is being unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Button31.Text = "ENTER"
        Button31.Enabled = True
        Button31.Visible = True
        Label3.Visible = True
        DateTimePicker1.Visible = True
        If TextBox3.Text <> "" Then
            Button27.Visible = True
        Else
            Button27.Visible = False
        End If
        Label6.Text = "Schedule Details:"

    End Sub

    ''' <summary>
    ''' Same set-up as RadioButton1 for a reminder; only the Label6 caption differs, which is how
    ''' the two modes are told apart on screen.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Button31.Text = "ENTER"
        Button31.Enabled = True
        Button31.Visible = True
        Label3.Visible = True
        DateTimePicker1.Visible = True
        If TextBox3.Text <> "" Then
            Button27.Visible = True

        Else
            Button27.Visible = False
        End If
        Label6.Text = "Reminder Details:"

    End Sub

    ''' <summary>
    ''' Any edit, including clearing the box, shows Button27; only the radio handlers and the
    ''' clear-all menu hide it again.
    ''' </summary>
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Button27.Visible = True
    End Sub

    ''' <summary>
    ''' Asks for Yes/No confirmation; No leaves every array and the grid untouched.
    ''' </summary>
    Private Sub ClearAllSchedulesRemindersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearAllSchedulesRemindersToolStripMenuItem.Click
        Dim Clear As String
        Clear = MsgBox("Confirm you want to clear all schedules, reminders and comments?", vbYesNo, "Clear All ?")
        If Clear = vbYes Then
            Button34.Visible = False
            ' The counters are zeroed first because this walk covers every name, including those
            ' with Namestatus 1, unlike the grid rebuild.
            Namec = 0
            Itemc = 0
            Do Until Namec = ComboBox1.Items.Count
                Do Until Itemc = ComboBox2.Items.Count
                    Sheddetailsx(Namec, Itemc) = ""
                    Trainer(Namec, Itemc) = ""
                    TextBox3.Text = ""
                    ' The schedule date is reset to the same "12:00:00 AM" text that the grid
                    ' treats as an unset date in Dates.
                    DateScehduledxx(Namec, Itemc) = "12:00:00 AM"

                    If Formatdate(Itemc) = "Yes" Then
                        ' Rebuilding Datess from Dates drops any "<" or "*" marker. DatePart gives
                        ' unpadded numbers, so day 5 of month 3 becomes "5/3/" and the year; items
                        ' whose Formatdate is not "Yes" show only "3/" and the year.
                        Datess(Namec, Itemc) = DatePart(DateInterval.Day, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Month, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Year, Dates(Namec, Itemc))
                    Else
                        Datess(Namec, Itemc) = DatePart(DateInterval.Month, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Year, Dates(Namec, Itemc))
                    End If
                    Itemc = Itemc + 1
                Loop
                Itemc = 0
                Namec = Namec + 1
            Loop
            Namec = 0 'Loop terminates when there are no more names to be entered

            ' The grid is rebuilt exactly as after a reminder entry, so the cleared markers also
            ' vanish from the display.
            ListView1.Items.Clear()

            ListView1.View = View.Details
            ListView1.Columns.Clear()
            ListView1.Columns.Add("Name")

            'Load the course items as new columns 
            Do Until List = ComboBox2.Items.Count

                ListView1.View = View.Details
                ListView1.Columns.Add(ComboBox2.Items.Item(List))
                List = List + 1
            Loop
            List = 0

            Itemc = 0
            Namec = 0
            ListView1.Items.Clear()
            Do Until Namec = ComboBox1.Items.Count 'Check whether a staff has left this school and take them off the staff and the schedule list


                If Namestatus(Namec) = 1 Then
                    Namec = Namec + 1

                Else

                    Dim LI As ListViewItem

                    LI = ListView1.Items.Add(ComboBox1.Items.Item(Namec))

                    Do Until Itemc = ComboBox2.Items.Count
                        If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                            ' Red from the due date on, as in the other grid rebuilds.
                            If Dates(Namec, Itemc) <= Today Then
                                If Formatdate(Itemc) = "Yes" Then
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Red
                                Else
                                    LI.SubItems.Add(Datess(Namec, Itemc))
                                    LI.UseItemStyleForSubItems = False
                                    LI.SubItems(Itemc + 1).ForeColor = Color.Red
                                End If
                            Else
                                If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                    If Formatdate(Itemc) = "Yes" Then
                                        LI.SubItems.Add(Datess(Namec, Itemc))
                                        LI.UseItemStyleForSubItems = False
                                        LI.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    Else
                                        LI.SubItems.Add(Datess(Namec, Itemc))
                                        LI.UseItemStyleForSubItems = False
                                        LI.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    End If
                                Else
                                    If Formatdate(Itemc) = "Yes" Then
                                        LI.SubItems.Add(Datess(Namec, Itemc))
                                        LI.UseItemStyleForSubItems = False
                                        LI.SubItems(Itemc + 1).ForeColor = Color.Green
                                    Else
                                        LI.SubItems.Add(Datess(Namec, Itemc))
                                        LI.UseItemStyleForSubItems = False
                                        LI.SubItems(Itemc + 1).ForeColor = Color.Green
                                    End If
                                End If
                            End If
                        Else
                            LI.SubItems.Add("")
                        End If
                        Itemc = Itemc + 1
                    Loop
                    Itemc = 0


                    Namec = Namec + 1
                End If

            Loop

            Namec = 0 'Loop terminates when there are no more names to be entered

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
            ' The date picker goes back to today so the next entry does not reuse an old date.
            DateTimePicker1.Value = Today

            ComboBox2.Text = "Choose item"
            ' Hidden after the loop, whose clearing of TextBox3 shows it again.
            Button27.Visible = False
            Button11.Visible = False
            ListView2.Visible = False
            ListView1.Visible = True
            Button34.Visible = False
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Prepares the panel for a comment: the date picker and its labels are hidden because a
    ''' comment carries no date, and ENTER is relabelled but its visibility is left as it was.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Button31.Text = "ENTER"
        Label5.Visible = False
        Label3.Visible = False
        DateTimePicker1.Visible = False
        If TextBox3.Text <> "" Then
            Button27.Visible = True
        Else
            Button27.Visible = False
        End If
        Label6.Text = "Comments:"

    End Sub

End Class
