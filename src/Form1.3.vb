Imports System.IO

Partial Public Class Form1
    Inherits Form


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim resp As String = MsgBox("You are about to enter " & ComboBox1.SelectedItem & "  " & ComboBox2.SelectedItem & "  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " is this correct?", MsgBoxStyle.YesNo, "Verify Entry")
        If resp = vbYes Then
            DateTimePicker1.Visible = False
            Button3.Visible = False
            Button4.Visible = False
            Button6.Visible = False
            Button7.Visible = False
            Button1.Visible = False
            Button15.Visible = False
            Button14.Visible = False
            Label3.Visible = False
            Dim validitytemp As Integer = Validity(ComboBox2.SelectedIndex)
            Dim namenumber As Integer = ComboBox1.SelectedIndex
            Dim citemnumber As Integer = ComboBox2.SelectedIndex
            Dim answer As String
            Datedone(namenumber, citemnumber) = DateTimePicker1.Value
            ' An unset due date is the default Date, which prints as "12:00:00 AM". Comparing
            ' against that string is how this form tests for an empty cell.
            If Dates(namenumber, citemnumber) <> "12:00:00 AM" Then
                If Datedone(namenumber, citemnumber) < Dates(namenumber, citemnumber) Then
                    ' Completing before the recorded due date offers a choice. Yes keeps the
                    ' old due date as the base, so early renewal loses no time. No bases it on
                    ' the completion date.
                    answer = CInt(MsgBox("Enter " & Validity(ComboBox2.SelectedIndex) & " " & Interval(ComboBox2.SelectedIndex) & "s from previously entered due date: " & Datess(namenumber, citemnumber) & " ?", MsgBoxStyle.YesNo, "Date Entry"))
                Else
                    ' Completing on or after the due date renews from the completion date.
                    answer = MsgBoxResult.No
                End If

            Else
                ' With no previous due date the completion date is always the base.
                answer = MsgBoxResult.No
            End If
            Trainer(namenumber, citemnumber) = " "
            Candidate(namenumber) = ComboBox1.SelectedItem
            Check(citemnumber) = ComboBox2.SelectedItem
            ' Assigning "12:00:00 AM" clears both schedule dates to the empty value.
            DateScehduledx(namenumber, citemnumber) = "12:00:00 AM"
            DateScehduledxx(namenumber, citemnumber) = "12:00:00 AM"
            TextBox6.Text = DateScehduledxx(namenumber, citemnumber)
            Sheddetails(namenumber, citemnumber) = ""
            Sheddetailsx(namenumber, citemnumber) = ""
            SchDate(namenumber, citemnumber) = InputBox("Who completed this item and any details", "Training Details")
            ' A No reply, a completion on or after the old due date, or an empty cell reach this
            ' branch; only a Yes keeps the old due date as the base.
            If answer = MsgBoxResult.No Then
                Dates(namenumber, citemnumber) = DateTimePicker1.Value
            Else
                Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber)
            End If

            ListView1.Items.Clear()
            ListView1.View = View.Details
            ListView1.Columns.Clear()
            ListView1.Columns.Add("Name")
            ' List must be 0 here and is reset right after. Columns are the name plus one per item
            ' in combo order, so item n sits in column n + 1.
            While List <> ComboBox2.Items.Count


                ListView1.View = View.Details
                ListView1.Columns.Add(ComboBox2.Items(List))
                List += 1
            End While
            List = 0
            ' Button5 stores "Month" or "Day". Any value other than Month or month is treated as
            ' days.
            If Interval(ComboBox2.SelectedIndex) = "Month" Or Interval(ComboBox2.SelectedIndex) = "month" Then
                Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddMonths(validitytemp)
            Else
                Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddDays(validitytemp)
            End If
            ' For month/year display the due date is pushed to the last day of its month. Example:
            ' completed 10 Mar 2025 with 12 months validity gives 10 Mar 2026, stored as 31 Mar
            ' 2026.
            If Formatdate(citemnumber) <> "Yes" Then
                If DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 2 Then
                    ' Leap test is year divisible by 4: 2028 snaps to 29 Feb, 2027 to 28 Feb.
                    Dim Yearquotient As Integer = (Math.Truncate(DatePart(DateInterval.Year, Dates(namenumber, citemnumber)) / 4))
                    Dim Yearfraction As Decimal = (DatePart(DateInterval.Year, Dates(namenumber, citemnumber)) / 4) - Yearquotient
                    Dim lastday As Integer
                    If Yearfraction = 0 Then
                        lastday = 29 - DatePart(DateInterval.Day, Dates(namenumber, citemnumber))
                        Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddDays(lastday)
                    Else
                        lastday = 28 - DatePart(DateInterval.Day, Dates(namenumber, citemnumber))
                        Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddDays(lastday)
                    End If
                    'Done deal for leap year
                Else
                    If DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 1 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 3 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 5 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 7 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 8 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 10 Or DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) = 12 Then
                        Dim lastday As Integer
                        lastday = (31 - DatePart(DateInterval.Day, Dates(namenumber, citemnumber)))
                        Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddDays(lastday)
                    Else
                        Dim lastday As Integer
                        lastday = 30 - DatePart(DateInterval.Day, Dates(namenumber, citemnumber))
                        Dates(namenumber, citemnumber) = Dates(namenumber, citemnumber).AddDays(lastday)
                    End If

                End If
            End If
            ' Datess holds the grid text: 31 Mar 2026 shows as "31/3/2026" with full date, or
            ' "3/2026" otherwise.
            If Formatdate(citemnumber) = "Yes" Then
                Datess(namenumber, citemnumber) = DatePart(DateInterval.Day, Dates(namenumber, citemnumber)) & "/" & DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) & "/" & DatePart(DateInterval.Year, Dates(namenumber, citemnumber))
            Else
                Datess(namenumber, citemnumber) = DatePart(DateInterval.Month, Dates(namenumber, citemnumber)) & "/" & DatePart(DateInterval.Year, Dates(namenumber, citemnumber))
            End If
            Itemc = 0
            Namec = 0
            ListView1.Items.Clear()
            ' A row whose Namestatus is 1 is skipped entirely, and Itemc is back to 0 before each
            ' row.
            While Namec <> ComboBox1.Items.Count
                If Namestatus(Namec) <> 1 Then
                    Dim vysel As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                    Do While Itemc <> ComboBox2.Items.Count


                        If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                            ' Red means due on or before today.
                            If Dates(Namec, Itemc) <= Today Then
                                If Formatdate(Itemc) = "Yes" Then
                                    vysel.SubItems.Add(Datess(Namec, Itemc))
                                    vysel.UseItemStyleForSubItems = False
                                    ' Subitem 0 is the name, so Itemc + 1 is the cell just added.
                                    vysel.SubItems(Itemc + 1).ForeColor = Color.Red
                                Else
                                    vysel.SubItems.Add(Datess(Namec, Itemc))
                                    vysel.UseItemStyleForSubItems = False
                                    vysel.SubItems(Itemc + 1).ForeColor = Color.Red
                                End If
                            Else
                                ' Orange covers the WarningMonths before the due date, exclusive
                                ' at both ends. Example: with 2 months and a due date of 31 Mar,
                                ' that is 1 Feb to 30 Mar. Dates further off are green.
                                If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                    If Formatdate(Itemc) = "Yes" Then
                                        vysel.SubItems.Add(Datess(Namec, Itemc))
                                        vysel.UseItemStyleForSubItems = False
                                        vysel.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    Else
                                        vysel.SubItems.Add(Datess(Namec, Itemc))
                                        vysel.UseItemStyleForSubItems = False
                                        vysel.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    End If

                                Else
                                    If Formatdate(Itemc) = "Yes" Then
                                        vysel.SubItems.Add(Datess(Namec, Itemc))
                                        vysel.UseItemStyleForSubItems = False
                                        vysel.SubItems(Itemc + 1).ForeColor = Color.Green
                                    Else
                                        vysel.SubItems.Add(Datess(Namec, Itemc))
                                        vysel.UseItemStyleForSubItems = False
                                        vysel.SubItems(Itemc + 1).ForeColor = Color.Green
                                    End If

                                End If
                            End If
                        Else
                            ' Empty cells still get a subitem so later columns stay aligned.
                            vysel.SubItems.Add("")
                        End If
                        Itemc += 1
                    Loop
                    Itemc = 0
                    Namec += 1
                Else
                    Namec += 1
                End If

            End While
            Namec = 0
            ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            ' Itemc is 0 again here. Items with Itemstatus 1 are hidden by zero width rather than
            ' removed, which keeps column indexes matching item indexes.
            While Itemc <> ComboBox2.Items.Count
                If Itemstatus(Itemc) = 1 Then
                    ListView1.Columns(Itemc + 1).Width = 0
                Else
                    ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
                End If
                Itemc += 1
            End While
            Itemc = 0
        Else
            Exit Sub
        End If
        DateTimePicker1.Value = Today
        DateTimePicker1.Visible = False
        ComboBox2.Text = "Choose item"
        TextBox3.Visible = False
        Button11.Visible = False
        ListView2.Visible = False
        ListView1.Visible = True
        Button16.Visible = False
        Button16.Enabled = False
        ' Unless Unlocked holds exactly "True", confirmed entries are counted. The check runs
        ' after the entry is stored, so the 11th entry is kept and only then are the entry buttons
        ' disabled.
        If Unlocked <> "True" Then
            Entries = Entries + 1
            If Entries > 10 Then
                Button1.Enabled = False
                Button29.Enabled = False
                Button39.Enabled = False
                MsgBox("No more entries are allowed in this trial version, unlock to allow more entries", MsgBoxStyle.OkCancel, "Entry Limit Reached")
            End If
        End If

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim Item As String = InputBox("Enter item", "Item Entry")
        Dim Interval As String
        Dim validityText As String

        If Item = "" Then
            Exit Sub
        End If

        Dim testr As String = MsgBox("Enter validity in months?", MsgBoxStyle.YesNoCancel, "Validity Interval Type")
        If testr = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If testr = MsgBoxResult.Yes Then
            Interval = "months"
        Else
            Interval = "days"
        End If
        ' Val gives 0 for empty or non-numeric text, which aborts below. Only the leading number
        ' is used, so "12 months" gives 12.
        validityText = Val(InputBox("For how many " & Interval & " is this item valid?", "Validity"))

        If validityText = 0 Then
            Exit Sub
        End If

        Dim dateformat As String = MsgBox("View full date?", MsgBoxStyle.YesNoCancel, "Date Format To Use")
        If dateformat = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' The item is added only after every prompt passed, so a cancel never leaves an item
        ' without settings.
        ComboBox2.Items.Add(Item)

        ' Settings go in the slot matching the new combo index, so arrays indexed by item must
        ' already have room for it.
        Me.Validity(ComboBox2.Items.Count - 1) = validityText
        If testr = MsgBoxResult.Yes Then
            Me.Interval(ComboBox2.Items.Count - 1) = "Month"
            Interval = "months"
        Else
            Me.Interval(ComboBox2.Items.Count - 1) = "Day"
            Interval = "days"
        End If
        ' "Yes" shows full dates. "No" shows month/year and turns on end-of-month snapping in
        ' Button1_Click.
        If dateformat = MsgBoxResult.Yes Then
            Me.Formatdate(ComboBox2.Items.Count - 1) = "Yes"
        Else
            Me.Formatdate(ComboBox2.Items.Count - 1) = "No"
        End If

        ComboBox2.DroppedDown = True

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Mono raises this with index -1 when RemoveAt takes the selected name. Nothing runs then,
        ' so Button3 keeps Removename.
        If Roster = 0 And ComboBox1.SelectedIndex <> -1 Then
            ' Under Mono a placeholder text keeps the old entry selected; choosing it again keeps the placeholder.
            ComboBox1.Text = ComboBox1.SelectedItem

            removenamet = ComboBox1.SelectedItem
            insertnamet = ComboBox1.SelectedItem
            Removename = ComboBox1.SelectedIndex
            Insertname = ComboBox1.SelectedIndex
            TextBox1.Text = ""

            TextBox1.Visible = True

            ' The date picker and Enter button appear only once both a name and an item are
            ' chosen. Button16 also needs Done to be 0.
            If ComboBox2.Text <> "Choose item" And ComboBox2.SelectedIndex <> -1 Then
                Label3.Visible = True
                DateTimePicker1.Visible = True
                DateTimePicker1.Value = Today
                Button1.Visible = True
                If Done = 0 Then
                    Button16.Enabled = True
                    Button16.Visible = True
                End If
            Else
                If Button29.Visible = True Then
                    DateTimePicker1.Visible = True
                    DateTimePicker1.Value = Today
                    Label3.Visible = True
                Else
                End If
                DateTimePicker1.Value = Today
                Button16.Enabled = False
                Button16.Visible = False
            End If
            Button14.Enabled = True
            Button3.Enabled = True
            Button6.Enabled = True
            Label2.Visible = False
            Label4.Visible = False
            TextBox4.Visible = False
            TextBox1.Visible = False
            TextBox3.Visible = False
            Label6.Visible = False
            ListBox1.Visible = False
            Button34.Visible = False
            PrintLicenseCopyToolStripMenuItem.Enabled = True
            PrintLicenseCopyToolStripMenuItem.Text = "Review Item Due Dates For " & ComboBox1.SelectedItem
            LastNameIndex = ComboBox1.SelectedIndex
        End If
    End Sub

    Private Sub ComboBox1_Click(sender As Object, e As EventArgs) Handles ComboBox1.Click


    End Sub
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Record Files|*.rcf"
            .FileName = ""
        End With
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The loaded record replaces what is open, cleared as File > New clears it. New also
            ' leaves Roster, Namec and Itemc at 0 and the combos on their placeholders.
            NewToolStripMenuItem_Click(sender, e)

            ' Fields come back in exactly the order SaveToolStripMenuItem_Click writes them.
            ' #ERROR 448# and "12:00:00 AM" are kept as read, the other handlers test for them.
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
            Input(1, Title)
            Input(1, FirstComboSelection)
            Input(1, SecondComboSelection)
            Input(1, LeadDays)
            Input(1, WarningMonths)
            Input(1, Tasks)
            Input(1, ItemTotal)
            Input(1, Entries)
            TextBox2.Text = Title
            TextBox7.Text = Tasks
            Dim Temp2 As Integer
            ' Save strips the " - " prefix of an inactive entry; it is put back as Status adds it.
            While Temp2 <> FirstComboSelection
                Input(1, LeftList(Temp2))
                Input(1, Me.Namestatus(Temp2))
                If Me.Namestatus(Temp2) = 1 Then
                    ComboBox1.Items.Add(" - " & LeftList(Temp2))
                Else
                    ComboBox1.Items.Add(LeftList(Temp2))
                End If
                Temp2 += 1

            End While
            Temp2 = 0
            While Temp2 <> SecondComboSelection
                Input(1, RightList(Temp2))
                Input(1, Me.Validity(Temp2))
                Input(1, Me.Formatdate(Temp2))
                Input(1, Me.Interval(Temp2))
                Input(1, Me.Itemstatus(Temp2))
                If Me.Itemstatus(Temp2) = 1 Then
                    ComboBox2.Items.Add(" - " & RightList(Temp2))
                Else
                    ComboBox2.Items.Add(RightList(Temp2))
                End If
                Temp2 += 1

            End While
            Temp2 = 0

            ' Every cell is read, so no Datess of the record is left Nothing.
            While Namec <> ComboBox1.Items.Count

                While Itemc <> ComboBox2.Items.Count
                    Input(1, Datesss(Namec, Itemc))
                    Input(1, Trainer(Namec, Itemc))
                    Input(1, SchDate(Namec, Itemc))
                    Input(1, Candidate(Namec))
                    Input(1, Check(Itemc))
                    Input(1, Expired(Namec, Itemc))

                    Input(1, Dates(Namec, Itemc))
                    Input(1, Datess(Namec, Itemc))
                    Input(1, Datedone(Namec, Itemc))

                    Input(1, Sheddetails(Namec, Itemc))

                    Input(1, DateScehduledx(Namec, Itemc))
                    Input(1, Sheddetailsx(Namec, Itemc))
                    Input(1, DateScehduledxx(Namec, Itemc))

                    Itemc += 1

                End While
                Itemc = 0

                Namec += 1

            End While
            Namec = 0
            FileClose(1)
            ' Rebuilds the grid with Namec, Itemc and List at 0.
            Button36_Click_1(sender, e)
        End If
    End Sub
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        ' Saving is refused until at least one item exists.
        If ComboBox2.Items.Count <> 0 Then
            With SaveFileDialog1
                .Title = "Save To File"
                .Filter = "Record Files|*.rcf"
                .OverwritePrompt = True
                .FileName = TextBox2.Text
            End With
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

                ' Output mode replaces any existing file. Write emits comma-separated, quoted
                ' fields, so a reader must take them back in exactly this order.
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write, )
                FirstComboSelection = ComboBox1.Items.Count
                SecondComboSelection = ComboBox2.Items.Count
                Title = TextBox2.Text
                Tasks = TextBox7.Text

                ' Header: title, name count, item count, LeadDays, WarningMonths, Tasks,
                ' ItemTotal, Entries. Entries is written so the trial count is part of the file.
                Write(1, Title)
                Write(1, FirstComboSelection)
                Write(1, SecondComboSelection)
                Write(1, LeadDays)
                Write(1, WarningMonths)
                Write(1, Tasks)
                Write(1, ItemTotal)
                Write(1, Entries)
                Dim Temp2 As Integer
                ' One name and its Namestatus per person, in combo order.
                While Temp2 <> FirstComboSelection
                    LeftList(Temp2) = ComboBox1.Items(Temp2)
                    If LeftList(Temp2).Contains(" - ") = True Then
                        LeftList(Temp2) = LeftList(Temp2).Replace(" - ", "")
                    End If
                    Write(1, LeftList(Temp2))
                    Write(1, Me.Namestatus(Temp2))
                    Temp2 += 1

                End While
                Temp2 = 0
                ' Five fields per item: name, validity, date format, interval, Itemstatus.
                While Temp2 <> SecondComboSelection
                    RightList(Temp2) = ComboBox2.Items(Temp2)
                    If RightList(Temp2).Contains(" - ") = True Then
                        RightList(Temp2) = RightList(Temp2).Replace(" - ", "")
                    End If
                    Write(1, RightList(Temp2))
                    Write(1, Me.Validity(Temp2))
                    Write(1, Me.Formatdate(Temp2))
                    Write(1, Me.Interval(Temp2))
                    Write(1, Me.Itemstatus(Temp2))
                    Temp2 += 1

                End While
                Temp2 = 0

                ' Namec and Itemc must be 0 here, and Button1_Click leaves them at 0. Cells go
                ' name by name, 13 fields each, and Candidate and Check repeat in every cell.
                While Namec <> ComboBox1.Items.Count

                    While Itemc <> ComboBox2.Items.Count
                        Write(1, Datesss(Namec, Itemc))
                        Write(1, Trainer(Namec, Itemc))
                        Write(1, SchDate(Namec, Itemc))
                        Write(1, Candidate(Namec))
                        Write(1, Check(Itemc))
                        Write(1, Expired(Namec, Itemc))

                        Write(1, Dates(Namec, Itemc))
                        Write(1, Datess(Namec, Itemc))
                        Write(1, Datedone(Namec, Itemc))

                        Write(1, Sheddetails(Namec, Itemc))

                        Write(1, DateScehduledx(Namec, Itemc))
                        Write(1, Sheddetailsx(Namec, Itemc))
                        Write(1, DateScehduledxx(Namec, Itemc))


                        Itemc += 1


                    End While
                    Itemc = 0


                    Namec += 1

                End While
                Namec = 0
                Button1.Visible = False
                FileClose(1)


            Else
                Exit Sub
            End If
        Else
            MsgBox("At least one item needs to be entered.", , "Enter Items")
        End If
        TextBox6.Text = DateScehduledxx(27, 13)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs)


    End Sub

End Class
