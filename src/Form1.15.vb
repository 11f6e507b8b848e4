' Records due dates for a chosen name and item and redraws the ListView1 grid, coloured by how
' close each date is. It also switches the panel layout for date entry or date-range review,
' resizes the main lists, prints whichever list box is showing and filters ListBox1 lines by up to
' five search terms. The form-level arrays Dates, Datess, Formatdate, Namestatus and Itemstatus
' are indexed by a name's position in ComboBox1 and an item's position in ComboBox2, so both combo
' lists must keep the same order as the arrays. The loop counters List, Itemc and Namec are form
' fields, and each is set back to 0 after its loop because the next loop starts from its current
' value.
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the DateTimePicker1 date for the selected name and item, clears that cell's schedule
    ''' fields and rebuilds ListView1 from all stored dates. Unless Unlocked is "True", it also
    ''' counts the entry toward the trial limit.
    ''' </summary>
    Private Sub Button39_Click_1(sender As Object, e As EventArgs) Handles Button39.Click
        ' Selection is detected by comparing the combo text to its prompt text, so the prompt
        ' strings must match those set by the layout handlers exactly.
        If ComboBox1.Text = "Choose name" Then
            MsgBox("Choose a name from the drop down list", vbOKOnly, "Choose Name")
        Else
            If ComboBox2.Text = "Choose item" Then
                MsgBox("Choose an item from the drop down list", vbOKOnly, "Choose Item")
            Else
                ' The confirmation shows the picked date as day/month/year, built from its
                ' DatePart pieces.
                Dim Answer As String = MsgBox("You are about to enter " & ComboBox1.SelectedItem & "  " & ComboBox2.SelectedItem & "  " & DatePart(DateInterval.Day, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, Me.DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, Me.DateTimePicker1.Value) & " is this correct?", vbYesNo, "Verify Entry")
                If Answer = vbNo Then
                    Exit Sub
                Else
                    ' PP is the row (name) and QQ the column (item) in every two-dimensional array
                    ' written below.
                    Dim PP As Integer = Me.ComboBox1.SelectedIndex
                    Dim QQ As Integer = Me.ComboBox2.SelectedIndex
                    Dates(PP, QQ) = Me.DateTimePicker1.Value
                    Me.Trainer(PP, QQ) = " "
                    Me.Candidate(PP) = ComboBox1.SelectedItem
                    Me.Check(QQ) = ComboBox2.SelectedItem
                    ' "12:00:00 AM" converts to the default Date value, which is the same marker
                    ' used at the grid check below to mean "no date".
                    Me.DateScehduledx(PP, QQ) = "12:00:00 AM"
                    Me.DateScehduledxx(PP, QQ) = "12:00:00 AM"
                    Me.Sheddetails(PP, QQ) = ""
                    Me.Sheddetailsx(PP, QQ) = ""
                    ' The columns are rebuilt from scratch: "Name" first, then one column per
                    ' ComboBox2 item, so item n always sits in column n+1.
                    Me.ListView1.Items.Clear()
                    Me.ListView1.View = View.Details
                    Me.ListView1.Columns.Clear()
                    Me.ListView1.Columns.Add("Name")
                    ' List must be 0 on entry; it is reset right after the loop so the next
                    ' rebuild starts from the first item again.
                    Do Until List = Me.ComboBox2.Items.Count
                        Me.ListView1.View = View.Details
                        Me.ListView1.Columns.Add(Me.ComboBox2.Items(List))
                        List = List + 1
                    Loop
                    List = 0
                    ' When the item's Formatdate is not "Yes", the stored date is moved to the
                    ' last day of its month. For example, 10 April gets 30-10=20 days added and
                    ' becomes 30 April.
                    If Me.Formatdate(QQ) = "Yes" Then
                    Else
                        If DatePart(DateInterval.Month, Dates(PP, QQ)) = 2 Then
                            ' February's length is chosen by whether the year divides by 4. For
                            ' 2024, 2024/4=506 leaves fraction 0, so 15 Feb gets 29-15=14 days and
                            ' becomes 29 Feb. For 2023 the fraction is 0.75, so 15 Feb becomes 28
                            ' Feb.
                            Dim Yearquotient As Integer = Fix(DatePart(DateInterval.Year, Dates(PP, QQ)) / 4)
                            Dim Yearfraction As Decimal = (DatePart(DateInterval.Year, Dates(PP, QQ)) / 4) - Yearquotient
                            If Yearfraction = 0 Then
                                Dim end1 As Integer = 29 - DatePart(DateInterval.Day, Dates(PP, QQ))
                                Dates(PP, QQ) = Dates(PP, QQ).AddDays(end1)
                            Else
                                Dim end1 As Integer = 28 - DatePart(DateInterval.Day, Dates(PP, QQ))
                                Dates(PP, QQ) = Dates(PP, QQ).AddDays(end1)
                            End If
                        Else
                            If DatePart(DateInterval.Month, Dates(PP, QQ)) = 1 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 3 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 5 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 7 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 8 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 10 Or DatePart(DateInterval.Month, Dates(PP, QQ)) = 12 Then
                                Dim end1 As Integer = 31 - DatePart(DateInterval.Day, Dates(PP, QQ))
                                Dates(PP, QQ) = Dates(PP, QQ).AddDays(end1)
                            Else
                                Dim end1 As Integer = 30 - DatePart(DateInterval.Day, Dates(PP, QQ))
                                Dates(PP, QQ) = Dates(PP, QQ).AddDays(end1)
                            End If
                        End If
                    End If
                    ' Datess holds the display text: a day-precise item shows as 30/4/2024, and a
                    ' month-end item shows only as 4/2024.
                    If Me.Formatdate(QQ) = "Yes" Then
                        Me.Datess(PP, QQ) = DatePart(DateInterval.Day, Dates(PP, QQ)) & "/" & DatePart(DateInterval.Month, Dates(PP, QQ)) & "/" & DatePart(DateInterval.Year, Dates(PP, QQ))
                    Else
                        Me.Datess(PP, QQ) = DatePart(DateInterval.Month, Dates(PP, QQ)) & "/" & DatePart(DateInterval.Year, Dates(PP, QQ))
                    End If
                    Itemc = 0
                    Namec = 0
                    Me.ListView1.Items.Clear()
                    ' Builds one row per name whose Namestatus is not 1; names with status 1 get
                    ' no row. Each row gets one subitem per item, so every row has the same column
                    ' count.
                    Do Until Namec = Me.ComboBox1.Items.Count
                        If Me.Namestatus(Namec) = 1 Then
                            Namec = Namec + 1
                        Else
                            Dim Item As ListViewItem = Me.ListView1.Items.Add(Me.ComboBox1.Items(Namec))
                            Do Until Itemc = Me.ComboBox2.Items.Count
                                ' A cell that was never given a date equals the default Date and
                                ' is shown blank.
                                If Dates(Namec, Itemc) = "12:00:00 AM" Then
                                    Item.SubItems.Add("")
                                Else
                                    ' Colour rules: on or before today is red. Within
                                    ' WarningMonths before the date is orange (for example, with
                                    ' WarningMonths=2, a date of 10 June is orange from after 10
                                    ' April). Anything later is green. Whatever the Formatdate
                                    ' value, the cell shows the stored Datess text.
                                    If Dates(Namec, Itemc) <= Today Then
                                        If Me.Formatdate(Itemc) = "Yes" Then
                                            Item.SubItems.Add(Datess(Namec, Itemc))
                                            ' Per-subitem colours only show when
                                            ' UseItemStyleForSubItems is False; index Itemc+1 is
                                            ' used because subitem 0 is the row's name.
                                            Item.UseItemStyleForSubItems = False
                                            Item.SubItems(Itemc + 1).ForeColor = Color.Red
                                        Else
                                            Item.SubItems.Add(Datess(Namec, Itemc))
                                            Item.UseItemStyleForSubItems = False
                                            Item.SubItems(Itemc + 1).ForeColor = Color.Red
                                        End If
                                    Else
                                        If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                            If Me.Formatdate(Itemc) = "Yes" Then
                                                Item.SubItems.Add(Datess(Namec, Itemc))
                                                Item.UseItemStyleForSubItems = False
                                                Item.SubItems(Itemc + 1).ForeColor = Color.Orange
                                            Else
                                                Item.SubItems.Add(Datess(Namec, Itemc))
                                                Item.UseItemStyleForSubItems = False
                                                Item.SubItems(Itemc + 1).ForeColor = Color.Orange
                                            End If
                                        Else
                                            If Me.Formatdate(Itemc) = "Yes" Then
                                                Item.SubItems.Add(Datess(Namec, Itemc))
                                                Item.UseItemStyleForSubItems = False
                                                Item.SubItems(Itemc + 1).ForeColor = Color.Green
                                            Else
                                                Item.SubItems.Add(Datess(Namec, Itemc))
                                                Item.UseItemStyleForSubItems = False
                                                Item.SubItems(Itemc + 1).ForeColor = Color.Green
                                            End If
                                        End If
                                    End If
                                End If
                                Itemc = Itemc + 1
                            Loop
                            ' Itemc goes back to 0 so the next name's row is filled from the first
                            ' item again.
                            Itemc = 0
                            Namec = Namec + 1
                        End If

                    Loop
                    Namec = 0
                    ' Columns are first sized to their headers. Items whose Itemstatus is 1 are
                    ' then hidden by giving them zero width instead of being removed, so subitem
                    ' positions still line up with item indexes.
                    Me.ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Do Until Itemc = Me.ComboBox2.Items.Count
                        If Me.Itemstatus(Itemc) = 1 Then
                            Me.ListView1.Columns.Item(Itemc + 1).Width = 0
                        Else
                            Me.ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
                        End If
                        Itemc = Itemc + 1
                    Loop
                    Itemc = 0
                    ' The inputs are reset, but ComboBox1 keeps the chosen name so further items
                    ' can be entered for the same person straight away.
                    DateTimePicker1.Value = Today
                    Me.ComboBox2.Text = "Choose item"
                    Me.TextBox3.Visible = False
                    Me.Button11.Visible = False
                    Me.ListView2.Visible = False
                    Me.ListView1.Visible = True
                    ' Unlocked is compared as the string "True". Otherwise Entries rises by one
                    ' per saved entry, and the save that takes it from 10 to 11 is stored before
                    ' Button1, Button29 and Button39 are disabled.
                    If Unlocked = "True" Then
                    Else
                        Entries = Entries + 1
                        If Entries > 10 Then
                            Button1.Enabled = False
                            Button29.Enabled = False
                            Button39.Enabled = False
                            MsgBox("No more entries are allowed in this trial version, unlock to allow more entries", vbOKCancel, "Entry Limit Reached")
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs both a name and an item chosen. It then shows only the single due-date picker with
    ''' Button39 for saving, hides the review and detail controls, keeps both combos enabled and
    ''' sets Done to 1.
    ''' </summary>
    Private Sub InitialDateEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitialDateEntryToolStripMenuItem.Click
        If ComboBox1.Text = "Choose name" Or ComboBox2.Text = "Choose item" Then
            MsgBox("Choose a name and item", vbOKCancel, "Selection Needed")
        Else
            Button39.Visible = True
            Button29.Visible = False
            Label3.Visible = True
            Label5.Visible = False
            Button27.Visible = False
            Label3.Text = "Due Date:"
            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = False
            Button16.Visible = False
            Done = 1
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True
            Button16.Enabled = False
            Label2.Visible = False
            Label4.Visible = False
            Label6.Visible = False
            TextBox4.Visible = False
            TextBox1.Visible = False
            TextBox3.Visible = False
            Button24.Visible = False
            Button31.Visible = False
            Button27.Visible = False
            Button27.Enabled = True
            Button1.Visible = False
            Label5.Visible = False
            Button29.Visible = False
            GroupBox1.Visible = False
            RadioButton1.Visible = False
            RadioButton2.Visible = False
            Button39.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Switches to range review: the From and To pickers both start at today, both combos are
    ''' disabled and reset to their prompt texts, and Button23, Button10 and Button9 become the
    ''' available actions while entry controls are hidden.
    ''' </summary>
    Private Sub ReviewWithinDateRangeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReviewWithinDateRangeToolStripMenuItem.Click
        Button39.Visible = False
        Button16.Visible = False
        ComboBox1.Enabled = False
        ComboBox2.Enabled = False
        Label3.Visible = True
        Label5.Visible = True
        Label3.Text = "From"
        Label5.Text = "To"
        DateTimePicker1.Visible = True
        DateTimePicker1.Value = Today
        DateTimePicker2.Visible = True
        DateTimePicker2.Value = Today
        Button29.Visible = False
        Button23.Visible = True
        Button1.Visible = False
        Button27.Visible = False
        Button22.Visible = False
        Button10.Visible = True
        Button9.Visible = True
        Label2.Visible = False
        Label4.Visible = False
        Label6.Visible = False
        TextBox4.Visible = False
        TextBox1.Visible = False
        TextBox3.Visible = False
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
        TextBox3.Text = ""
        Button24.Visible = False
        Button31.Visible = False
        ListBox1.Visible = False
        Button34.Visible = False
        GroupBox1.Visible = False
        RadioButton1.Visible = False
        RadioButton2.Visible = False
        Button27.Visible = False
    End Sub

    ''' <summary>
    ''' Sets the lists and TextBox7 to the smaller sizes, mostly with shorter heights than the
    ''' desktop layout below.
    ''' </summary>
    Private Sub LaptopFormatToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ListBox1.Width = 1169
        ListBox1.Height = 384
        ListBox2.Width = 1169
        ListBox2.Height = 384
        TextBox7.Width = 760
        TextBox7.Height = 400
        ListView1.Height = 500
        ListView1.Width = 1300
        ListView2.Height = 600
        ListView2.Width = 1169
        ListView4.Height = 600
        ListView4.Width = 1300
        ListView5.Width = 1300
        ListView5.Height = 500
    End Sub

    ''' <summary>
    ''' Sets the larger layout; ListView1 and ListView5 get the same size, and ListBox1 and ListBox2
    ''' keep the laptop width with greater height.
    ''' </summary>
    Private Sub DesktopFormatToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ListView1.Width = 1645
        ListView1.Height = 790
        ListView2.Width = 1300
        ListView2.Height = 930
        ListBox1.Width = 1169
        ListBox1.Height = 684
        ListBox2.Width = 1169
        ListBox2.Height = 684
        ListView4.Width = 1300
        ListView4.Height = 930
        ListView5.Width = 1645
        ListView5.Height = 790
        TextBox7.Width = 760
        TextBox7.Height = 716
    End Sub

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
    End Sub

    ''' <summary>
    ''' Resets pageno and Pages, then prints ListBox2 through PrintDocument3 and ListBox1 through
    ''' PrintDocument6, each in landscape. Each dialog is seeded with that document's current
    ''' settings, and the chosen settings are copied back. If both lists are visible, two dialogs
    ''' appear in turn.
    ''' </summary>
    Private Sub PrintToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        pageno = 1
        Pages = 0
        If ListBox2.Visible = True Then
            Me.PrintDialog1.PrinterSettings = PrintDocument3.PrinterSettings
            If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.PrintDocument3.PrinterSettings = Me.PrintDialog1.PrinterSettings
                Me.PrintDocument3.DefaultPageSettings.Landscape = True
                Me.PrintDocument3.Print()
            End If
        End If
        If ListBox1.Visible = True Then
            Me.PrintDialog1.PrinterSettings = PrintDocument6.PrinterSettings
            If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.PrintDocument6.PrinterSettings = Me.PrintDialog1.PrinterSettings
                Me.PrintDocument6.DefaultPageSettings.Landscape = True
                Me.PrintDocument6.Print()
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs)
    End Sub

    ''' <summary>
    ''' Same steps as the handler above: page counters reset, then one landscape print per visible
    ''' list box.
    ''' </summary>
    Private Sub PrintToolStripMenuItem1_Click_1(sender As Object, e As EventArgs)
        pageno = 1
        Pages = 0
        If ListBox2.Visible = True Then
            Me.PrintDialog1.PrinterSettings = PrintDocument3.PrinterSettings
            If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.PrintDocument3.PrinterSettings = Me.PrintDialog1.PrinterSettings
                Me.PrintDocument3.DefaultPageSettings.Landscape = True
                Me.PrintDocument3.Print()
            End If
        End If
        If ListBox1.Visible = True Then
            Me.PrintDialog1.PrinterSettings = PrintDocument6.PrinterSettings
            If Me.PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Me.PrintDocument6.PrinterSettings = Me.PrintDialog1.PrinterSettings
                Me.PrintDocument6.DefaultPageSettings.Landscape = True
                Me.PrintDocument6.Print()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters ListBox1 in place, keeping its first line (with the search terms worked into it), a
    ''' blank line, and each body line that matches any or all of the terms.
    ''' </summary>
    Private Sub CriteriaToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim x As Integer
        Dim t As Integer
        Dim ques(5) As String
        Dim ques1(1000) As String
        ' Val gives 0 for non-numeric input, so anything outside 1 to 5, including Cancel, leaves
        ' without changes.
        t = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If t < 1 Or t > 5 Then
            Exit Sub
        Else
            x = 0
            ques(0) = ""
            ques(1) = ""
            ques(2) = ""
            ques(3) = ""
            ques(4) = ""
            Do Until x = t
                ques(x) = InputBox("What would you like to search for?", "Search First Criteria")
                ' An empty answer stops the whole search before the list is touched.
                If ques(x) = "" Then
                    Exit Sub
                Else
                End If
                x = x + 1
            Loop
            x = 1
            Me.ansp = ques(0)
            Me.ansp1 = ques(1)
            Me.ansp2 = ques(2)
            Me.ansp3 = ques(3)
            Me.ansp4 = ques(4)
            ' Unused term slots are filled with the last term given, so the five-term tests below
            ' reduce to tests over only the entered terms. For example, with t=2 and terms "A" and
            ' "B", slots 2 to 4 become "B".
            If t = 4 Then
                Me.ansp4 = Me.ansp3
            End If
            If t = 3 Then
                Me.ansp3 = Me.ansp2
                Me.ansp4 = Me.ansp2
            End If
            If t = 2 Then
                Me.ansp4 = Me.ansp1
                Me.ansp3 = Me.ansp1
                Me.ansp2 = Me.ansp1
            End If
            If t = 1 Then
                Me.ansp4 = Me.ansp
                Me.ansp3 = Me.ansp
                Me.ansp2 = Me.ansp
                Me.ansp1 = Me.ansp
            End If
            ' A Yes answer makes the filter keep lines that contain any term; otherwise a line
            ' must contain every term.
            ansp3x = MsgBox("Do you want to search for records containing either criteria?", vbYesNo, "Search Option")
            x = 0
            ' ansallp joins the given terms with two spaces, for use in the header text.
            If t = 5 Then
                Me.ansallp = Me.ansp & "  " & Me.ansp1 & "  " & Me.ansp2 & "  " & Me.ansp3 & "  " & Me.ansp4
            End If
            If t = 4 Then
                Me.ansallp = Me.ansp & "  " & Me.ansp1 & "  " & Me.ansp2 & "  " & Me.ansp3
            End If
            If t = 3 Then
                Me.ansallp = Me.ansp & "  " & Me.ansp1 & "  " & Me.ansp2
            End If
            If t = 2 Then
                Me.ansallp = Me.ansp & "  " & Me.ansp1
            End If
            If t = 1 Then
                Me.ansallp = Me.ansp
            End If

            Dim y As Integer
            Dim z As Integer
            Dim filler(1000) As String
            Dim header As String

            ' The first list line is taken as the header, and the search terms are spliced in
            ' wherever one of the known phrases (or the current Searching text) appears.
            header = ListBox1.Items.Item(0)
            If header.Contains("Searches") Then
                header = header.Replace(Me.Searching, Me.ansallp)
            End If
            If header.Contains("schedules") Then
                header = header.Replace("schedules", Me.ansallp & " schedules")
            End If
            If header.Contains("training") Then
                header = header.Replace("training", Me.ansallp & " training")
            End If
            If header.Contains("following items") Then
                header = header.Replace("following items", " following: " & Me.ansallp & " - ")
            End If
            If header.Contains("reminders and items") Then
                header = header.Replace("reminders and items", "reminders and " & Me.ansallp & " ")
            End If

            z = ListBox1.Items.Count - 2
            y = 2
            Do Until y = z
                filler(y) = ListBox1.Items.Item(y)
                y = y + 1
            Loop

            y = 2
            ' The list is rebuilt as the header, a blank line, then only the matching body lines;
            ' the two trailing lines are not re-added.
            ListBox1.Items.Clear()
            ListBox1.Items.Add(header)
            ListBox1.Items.Add("")
            y = 2

            Do Until y = z
                If Me.ansp3x = vbYes Then
                    ' Contains is case-sensitive, so "abc" does not match a line holding "ABC".
                    If filler(y).Contains(Me.ansp) Or filler(y).Contains(Me.ansp1) Or filler(y).Contains(Me.ansp2) Or filler(y).Contains(Me.ansp3) Or filler(y).Contains(Me.ansp4) Then
                        ListBox1.Items.Add(filler(y))
                    End If
                Else
                    If filler(y).Contains(Me.ansp) And filler(y).Contains(Me.ansp1) And filler(y).Contains(Me.ansp2) And filler(y).Contains(Me.ansp3) And filler(y).Contains(Me.ansp4) Then
                        ListBox1.Items.Add(filler(y))
                    End If
                End If

                y = y + 1
            Loop
            y = 0
            x = 0
            Exit Sub
        End If
    End Sub

    Private Sub Button9_MouseMove(sender As Object, e As MouseEventArgs) Handles Button9.MouseMove
    End Sub

    Private Sub ListView4_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView4.MouseMove
    End Sub

    Private Sub ListBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseMove
    End Sub

    Private Sub InputToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub QuizToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the default Form5 instance and sets its title to "Quiz".
    ''' </summary>
    Private Sub QuestionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuestionsToolStripMenuItem.Click
        Form5.Show()
        Form5.Text = "Quiz"
    End Sub
End Class
