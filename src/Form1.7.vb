' Form1 keeps a grid of names against items, recording a due date and a done date for each pair.
' It shows that grid in ListView1, colouring each date by how close it is to today. The add-name
' and add-item handlers append to ComboBox1 or ComboBox2 and then rebuild the whole grid. They use
' the shared counters Namec, Itemc and List, which must be zero when a rebuild starts and are
' reset to zero when it ends. Other handlers show or hide groups of buttons, pick a date range,
' and list every done date in that range in ListView4.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '#INFO       #
    'Planned Event Colour code Red=Late,Orange=Due,Green=In progress
    'Datedone(x,x)=#12:00:00AM#=Empty
    'STATUS code / 1=Deleted
    'List of candidates
    'Item names
    'List of scheduled date for each item

    Private Sub AddItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Items are capped at 1000, so an item index runs from 0 to 999 in Validity, Interval,
        ' Formatdate and the per-item columns of Dates and Datess.
        If ComboBox2.Items.Count = 1000 Then
            MsgBox("The maximum number of items has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
            Exit Sub
        End If

        Dim Inp As String
        Inp = InputBox("Enter item", "Item Entry", "")
        If Inp = "" Then
            Exit Sub
        End If

        Dim rd As String
        Dim fd As String
        ' The dialog result is stored as its number in text form, and later compares with
        ' MsgBoxResult values through implicit conversion. Yes means months, No means days, and
        ' Cancel aborts before anything is added.
        rd = CStr(MsgBox("Enter validity in months?", MsgBoxStyle.YesNoCancel, "Validity Interval Type"))
        If rd = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        Dim RD2 As String
        If rd = MsgBoxResult.Yes Then
            RD2 = "months"
        Else
            RD2 = "days"
        End If
        Dim Lab As String
        ' Val reads the leading number and gives 0 for blank or non-numeric text, so Cancel or
        ' junk input exits at the next check. For example, "3 weeks" gives 3, and "2.5" gives
        ' "2.5", which CInt later rounds to 2.
        Lab = CStr(Val(InputBox("For how many " & RD2 & " is this item valid?", "Validity")))
        If Lab = 0 Then
            Exit Sub
        End If
        ' The date-format answer is asked before the item is added, so cancelling here leaves
        ' ComboBox2 and the per-item arrays unchanged.
        fd = CStr(MsgBox("View full date?", MsgBoxStyle.YesNoCancel, "Date Format To Use"))
        If fd = MsgBoxResult.Cancel Then
            Exit Sub
        End If


        ComboBox2.Items.Add(Inp)
        ' After Add, Count - 1 is the new item's index. With two existing items, the third is
        ' stored at index 2 in Validity, Interval and Formatdate.
        Validity(ComboBox2.Items.Count - 1) = CInt(Lab)
        If rd = MsgBoxResult.Yes Then
            Interval(ComboBox2.Items.Count - 1) = "Month"
            RD2 = "months"

        Else
            Interval(ComboBox2.Items.Count - 1) = "Day"
            RD2 = "days"
        End If
        If fd = MsgBoxResult.Yes Then
            Formatdate(ComboBox2.Items.Count - 1) = "Yes"
        Else
            Formatdate(ComboBox2.Items.Count - 1) = "No"
        End If
        ' Opening the drop-down shows the user the item just added.
        ComboBox2.DroppedDown = True

        ' The grid is rebuilt from scratch: column 0 holds names, and column k+1 holds item k,
        ' which is why sub-items are addressed as Itemc + 1.
        List = 0
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")


        While Not (List = ComboBox2.Items.Count)
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        End While

        List = 0

        ' Namec must be 0 on entry, because it is a shared field; it is reset after the loop.
        ' Names whose Namestatus is 1 get no row, but their index is still skipped over so the
        ' rows stay aligned with ComboBox1.
        While Not (Namec = ComboBox1.Items.Count)
            If Not (Namestatus(Namec) = 1) Then
                Dim items As ListViewItem
                items = ListView1.Items.Add(ComboBox1.Items(Namec))
                ' One sub-item is added per item in item order, so that sub-item Itemc + 1 lines
                ' up with column Itemc + 1.
                Do Until Itemc = ComboBox2.Items.Count
                    ' An unset Date equals CDate("12:00:00 AM"), which is midnight of the minimum
                    ' date, so this test separates empty cells from real dates.
                    If Not Dates(Namec, Itemc) = CDate("12:00:00 AM") Then
                        ' A date before today is shown red. Both Formatdate branches add the same
                        ' Datess text, so only the date decides the colour.
                        If Dates(Namec, Itemc) < Today() Then
                            If Formatdate(Itemc) = "Yes" Then
                                items.SubItems.Add(Datess(Namec, Itemc))
                                ' Sub-item ForeColor only takes effect once
                                ' UseItemStyleForSubItems is False.
                                items.UseItemStyleForSubItems = False
                                items.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                items.SubItems.Add(Datess(Namec, Itemc))
                                items.UseItemStyleForSubItems = False
                                items.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If

                        Else
                            ' Orange covers dates from WarningMonths months ahead up to, but not
                            ' including, the date itself. For example, with WarningMonths = 2 and
                            ' a date of 10 June, today must fall after 10 April and before 10
                            ' June. A date equal to today fails both the red and orange tests and
                            ' is shown green.
                            If Today() > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today() < Dates(Namec, Itemc) Then
                                If Formatdate(Itemc) = "Yes" Then
                                    items.SubItems.Add(Datess(Namec, Itemc))
                                    items.UseItemStyleForSubItems = False
                                    items.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    items.SubItems.Add(Datess(Namec, Itemc))
                                    items.UseItemStyleForSubItems = False
                                    items.SubItems(Itemc + 1).ForeColor = Color.Orange
                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    items.SubItems.Add(Datess(Namec, Itemc))
                                    items.UseItemStyleForSubItems = False
                                    items.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    items.SubItems.Add(Datess(Namec, Itemc))
                                    items.UseItemStyleForSubItems = False
                                    items.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If
                    Else
                        ' An empty sub-item keeps the later columns aligned for this row.
                        items.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                Loop
                Itemc = 0
                Namec = Namec + 1
            Else
                Namec = Namec + 1
            End If
        End While

        Namec = 0

        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        ' Itemc is 0 again here, because it is reset after each row. Deleted items, whose
        ' Itemstatus is 1, keep their column but get width 0, so column indexes still match item
        ' indexes.
        While Not (Itemc = ComboBox2.Items.Count)
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        End While

        Itemc = 0


    End Sub

    ''' <summary>
    ''' The refresh below repeats the one in the add-item handler step for step. A change to the
    ''' colouring or column rules needs making in both places.
    ''' </summary>
    Private Sub AddNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If ComboBox1.Items.Count = 1000 Then
            MsgBox("The maximum number of names has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
            Exit Sub
        End If
        Dim Inp As String
        Inp = InputBox("Enter name", "Name Entry", "")
        If Inp = "" Then
            Exit Sub
        End If

        ' The new name has no dates set yet, so its row shows a blank cell under every item.
        ComboBox1.Items.Add(Inp)
        ComboBox1.DroppedDown = True

        'Associate colours to name
        List = 0
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")


        While Not (List = ComboBox2.Items.Count)
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        End While
        'List Name With Colours
        List = 0

        While Not (Namec = ComboBox1.Items.Count)
            If Not (Namestatus(Namec) = 1) Then
                Dim items1 As ListViewItem
                items1 = ListView1.Items.Add(ComboBox1.Items(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    If Not Dates(Namec, Itemc) = CDate("12:00:00 AM") Then
                        If Dates(Namec, Itemc) < Today() Then
                            If Formatdate(Itemc) = "Yes" Then
                                items1.SubItems.Add(Datess(Namec, Itemc))
                                items1.UseItemStyleForSubItems = False
                                items1.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                items1.SubItems.Add(Datess(Namec, Itemc))
                                items1.UseItemStyleForSubItems = False
                                items1.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If

                        Else
                            If Today() > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today() < Dates(Namec, Itemc) Then
                                If Formatdate(Itemc) = "Yes" Then
                                    items1.SubItems.Add(Datess(Namec, Itemc))
                                    items1.UseItemStyleForSubItems = False
                                    items1.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    items1.SubItems.Add(Datess(Namec, Itemc))
                                    items1.UseItemStyleForSubItems = False
                                    items1.SubItems(Itemc + 1).ForeColor = Color.Orange
                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    items1.SubItems.Add(Datess(Namec, Itemc))
                                    items1.UseItemStyleForSubItems = False
                                    items1.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    items1.SubItems.Add(Datess(Namec, Itemc))
                                    items1.UseItemStyleForSubItems = False
                                    items1.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If
                    Else
                        items1.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                Loop
                Itemc = 0
                Namec = Namec + 1
            Else
                Namec = Namec + 1
            End If
        End While
        Namec = 0

        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)

        While Not (Itemc = ComboBox2.Items.Count)
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        End While
        Itemc = 0

    End Sub

    Private Sub ExitToolStripMenuItem_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Dim RD As String
        ' Style 52 is YesNo (4) plus Exclamation (48). Only Yes exits; No returns to the form with
        ' nothing changed.
        RD = CStr(MsgBox("Have you saved all changes?", 52, "Ensure Changes Are Saved"))
        If RD = vbYes Then
            Application.Exit()
        Else
        End If
    End Sub


    ''' <summary>
    ''' This shows the name-edit buttons; Button19 hides the same four buttons again.
    ''' </summary>
    Private Sub EditNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button14.Visible = True
        Button3.Visible = True
        Button6.Visible = True
        Button19.Visible = True
    End Sub

    ''' <summary>
    ''' This shows the item-edit buttons; Button20 hides the same four buttons again.
    ''' </summary>
    Private Sub EditItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Button15.Visible = True
        Button4.Visible = True
        Button7.Visible = True
        Button20.Visible = True
    End Sub
    Private Sub ComboBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.Click

    End Sub
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button14.Visible = False
        Button3.Visible = False
        Button6.Visible = False
        Button19.Visible = False

    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button15.Visible = False
        Button4.Visible = False
        Button7.Visible = False
        Button20.Visible = False
    End Sub

    ''' <summary>
    ''' This switches the form into date-range search mode. The name and item boxes are disabled,
    ''' both pickers start at today, and Button23 is shown to run the search.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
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

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Whatever value is set here is overwritten in Button23 before the search runs.
        Fromdate = DateTimePicker1.Value.AddDays(1)
        ' An item must really be selected, not just the placeholder text, before the end date is
        ' derived from its validity.
        If Not ComboBox2.Text = "Choose item" And ComboBox2.SelectedIndex <> -1 Then
            ' Both spellings are treated as months. For example, a 6-month item with From = 15 Jan
            ' sets To = 15 Jul. Setting DateTimePicker2.Value raises its own ValueChanged, which
            ' updates Todate.
            If Interval(ComboBox2.SelectedIndex) = "Month" Or Interval(ComboBox2.SelectedIndex) = "month" Then
                DateTimePicker2.Value = DateTimePicker1.Value.AddMonths(Validity(ComboBox2.SelectedIndex))
            Else
                DateTimePicker2.Value = DateTimePicker1.Value.AddDays(Validity(ComboBox2.SelectedIndex))
            End If
        End If

    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        Todate = DateTimePicker2.Value.AddDays(-1)
    End Sub


    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim n As Integer
        'Clear Searchlist
        n = -1
        ' n is incremented before use, so this clears indexes 0 through 1000.
        While Not n = 1000
            n = n + 1
            ' Both the l and the lx result arrays are cleared, so no entries are left over from an
            ' earlier search; this needs every array to accept index 1000.
            Candidatel(n) = ""
            Checkl(n) = ""
            Datedonel(n) = ""
            SchDatel(n) = ""
            Candidatelx(n) = ""
            Checklx(n) = ""
            Datedonelx(n) = ""
            SchDatelx(n) = ""
        End While
        n = 0
        ' With an inverted range the result arrays have already been cleared, but the screen stays
        ' in search-entry mode.
        If DateTimePicker1.Value > DateTimePicker2.Value Then
            MsgBox("Search start date selected is later than the search end date.", MsgBoxStyle.OkOnly, "Check Date Selection")
        Else
            Button25.Enabled = True
            Button10.Visible = False
            Button12.Visible = True
            Label3.Visible = False
            Label5.Visible = False
            Button23.Visible = False
            Button13.Visible = False
            ' The range is widened by a day at each end because the test below uses strict
            ' comparisons. For From = 1 Mar and To = 31 Mar, the bounds become the last day of
            ' February and 1 Apr, so done dates of 1 Mar and 31 Mar at midnight are both included.
            Fromdate = DateTimePicker1.Value.Date.AddDays(-1)
            Todate = DateTimePicker2.Value.Date.AddDays(1)
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
            Button22.Visible = False
            Button9.Visible = False
            ListView4.Visible = True
            ListView1.Visible = False
            Button1.Visible = False
            Button16.Visible = False
            ComboBox1.Visible = False
            ComboBox2.Visible = False
            ' Namec and Itemc are set to 0 here because the nested scan below relies on them
            ' starting at zero.
            Namec = 0
            Itemc = 0
            n = 0
            'Put Searched Results into Array
            'PROCESS FOR SEARCHING
            While Not n = ComboBox1.Items.Count
                ' Candidate is filled by index so that Candidate(Namec) names the same person as
                ' row Namec of Datedone.
                Candidate(n) = CStr(ComboBox1.Items(n))
                n = n + 1
            End While
            n = 0
            While Not Namec = ComboBox1.Items.Count
                While Not Itemc = ComboBox2.Items.Count
                    ' Empty done dates, equal to the minimum-date midnight, are skipped.
                    If Not Datedone(Namec, Itemc) = CDate("12:00:00 AM") Then
                        If Datedone(Namec, Itemc) > Fromdate And Datedone(Namec, Itemc) < Todate Then
                            ' When SchDate holds the "#ERROR 448#" text, the row gets no
                            ' scheduled-date column, but the text is still stored in SchDatel and
                            ' Entry.
                            If Not SchDate(Namec, Itemc) = "#ERROR 448#" Then
                                Dim item As ListViewItem
                                item = ListView4.Items.Add(Candidate(Namec))
                                item.SubItems.Add(Check(Itemc))
                                item.SubItems.Add(CStr(Datedone(Namec, Itemc)))
                                item.SubItems.Add(SchDate(Namec, Itemc))
                                Candidatel(n) = Candidate(Namec)
                                Datedonel(n) = CStr(Datedone(Namec, Itemc))
                                SchDatel(n) = SchDate(Namec, Itemc)
                                Checkl(n) = Check(Itemc)
                                ' Entry joins the fields with fixed runs of spaces into one line
                                ' per match.
                                Entry(n) = Candidatel(n) & "  " & Checkl(n) & "  " & Datedonel(n) & "            " & SchDatel(n)
                                ' n counts matches, so the results occupy indexes 0 to n - 1 of
                                ' each list array.
                                n = n + 1
                            Else
                                Dim item As ListViewItem
                                item = ListView4.Items.Add(Candidate(Namec))
                                item.SubItems.Add(Check(Itemc))
                                item.SubItems.Add(CStr(Datedone(Namec, Itemc)))
                                Candidatel(n) = Candidate(Namec)
                                Datedonel(n) = CStr(Datedone(Namec, Itemc))
                                SchDatel(n) = SchDate(Namec, Itemc)
                                Checkl(n) = Check(Itemc)
                                Entry(n) = Candidatel(n) & "  " & Checkl(n) & "  " & Datedonel(n) & "            " & SchDatel(n)
                                n = n + 1
                            End If

                        End If
                    Else

                    End If
                    Itemc = Itemc + 1
                End While
                ' Itemc goes back to 0 before the next name, so every name is checked against
                ' every item.
                Itemc = 0
                Namec = Namec + 1
            End While

            'Set initial search criteria
            Namec = 0
            n = 0
            ListBox2.Items.Clear()
            ' ListBox2 gets a single "Searched" line and Searchlist is set to "Past" once the
            ' results are built.
            ListBox2.Items.Add("Searched")
            n = 0
            Searchlist = "Past"
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
            Label3.Visible = False
            Label5.Visible = False
        End If

    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This leaves the detail view: it re-enables the combo boxes disabled by Button22, hides the
    ''' entry controls, and re-enables both radio buttons.
    ''' </summary>
    Private Sub Button24_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
        ' Roster decides the ComboBox2 placeholder: 0 gives "Choose item", and any other value
        ' gives "Choose date".
        If Roster = 0 Then
            ComboBox2.Text = "Choose item"
        Else
            ComboBox2.Text = "Choose date"
        End If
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
    End Sub

    Private Sub ListView4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView4.SelectedIndexChanged

    End Sub

End Class
