' Lets the user change an item's validity period, delete scheduling details or a whole record, and
' preview and print one person's due dates. The (name, item) arrays Dates, Datess and Datedone
' hold due dates, their display text and done dates, and the midnight value CDate("12:00:00 AM")
' marks an empty cell. After a validity change or a delete, ListView1 is rebuilt with a Name
' column plus one column per item, and each date is coloured by how close it is to today. Printing
' takes two steps: the menu handler fills ListView3 and the Entry/Entry2 arrays and resets
' Linesprinted, then the PrintPage handler draws 30 rows per page, using Linesprinted and a page
' counter that persist between pages. The counters List, Itemc and Namec live outside these
' methods, so each handler sets them back to 0 because the next loop assumes they start there.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets a new validity period for the selected item, then recomputes every name's due date for
    ''' that item from its done date and redraws ListView1.
    ''' </summary>
    Private Sub ChangeValidityPeriodToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeValidityPeriodToolStripMenuItem.Click
        Dim Newvalidity As Integer
        Dim j As Integer
        ' The placeholder text means no item is chosen, and SelectedIndex would not point at a
        ' valid item.
        If ComboBox2.Text = "Choose item" Then
            MsgBox("Select an item from the drop down box", , "Select Item")
            GoTo bail2
        End If
        Dim Unit As String
        ' Only "Month" or "month" counts as months; any other Interval value is treated as days,
        ' and the day unit is always plural.
        If Interval(ComboBox2.SelectedIndex) = "Month" Or Interval(ComboBox2.SelectedIndex) = "month" Then
            If Validity(ComboBox2.SelectedIndex) > 1 Then
                Unit = "Months"
            Else
                Unit = "Month"
            End If
        Else
            Unit = "Days"
        End If

        Dim Confirm As String
        Confirm = MsgBox("Current Validity period is " & Validity(ComboBox2.SelectedIndex) & " " & Unit, MsgBoxStyle.OkCancel, "Current Validity")
        If Confirm = MsgBoxResult.Cancel Then
            GoTo bail2
        End If
        ' Val reads only a leading number, so empty or non-numeric input gives 0, and a fractional
        ' entry is rounded when stored in the Integer.
        Newvalidity = Val(InputBox("Enter new validity period", "Change " & Unit & " Validity Period", , , )) ' The user selewcts a new validity period


        ' A zero result, which includes a cancelled prompt, leaves Validity and all dates
        ' unchanged.
        If Newvalidity = 0 Then
            GoTo bail2
        End If
        Validity(ComboBox2.SelectedIndex) = Newvalidity ' Updating the relevant array with a new validit period

        ' j starts at 0 from its declaration, and each name in ComboBox1 is one row of the arrays.
        Do Until j = ComboBox1.Items.Count ' amending dates in the array given that there is a new validity period
            ' Only names with a recorded done date get a new due date; empty cells stay empty.
            ' With a validity of 3 and a "Month" interval the due date becomes the done date plus
            ' three months; with "Days" it becomes the done date plus 3 days.
            If Datedone(j, ComboBox2.SelectedIndex) <> CDate("12:00:00 AM") Then
                If Interval(ComboBox2.SelectedIndex) = "Month" Or Interval(ComboBox2.SelectedIndex) = "month" Then
                    ' AddMonths clamps to the last day of a shorter month, so a done date on the
                    ' 31st plus one month can land on the 30th or earlier.
                    Dates(j, ComboBox2.SelectedIndex) = Datedone(j, ComboBox2.SelectedIndex).AddMonths(Validity(ComboBox2.SelectedIndex))
                Else
                    Dates(j, ComboBox2.SelectedIndex) = Datedone(j, ComboBox2.SelectedIndex).AddDays(Validity(ComboBox2.SelectedIndex))
                End If

                ' "Yes" gives day/month/year text such as 5/7/2024 style output; otherwise only
                ' month/year is stored.
                If Formatdate(ComboBox2.SelectedIndex) = "Yes" Then
                    Datess(j, ComboBox2.SelectedIndex) = DatePart(DateInterval.Day, Dates(j, ComboBox2.SelectedIndex)) & "/" & DatePart(DateInterval.Month, Dates(j, ComboBox2.SelectedIndex)) & "/" & DatePart(DateInterval.Year, Dates(j, ComboBox2.SelectedIndex))
                Else
                    Datess(j, ComboBox2.SelectedIndex) = DatePart(DateInterval.Month, Dates(j, ComboBox2.SelectedIndex)) & "/" & DatePart(DateInterval.Year, Dates(j, ComboBox2.SelectedIndex))
                End If
            End If
            j = j + 1
        Loop


        'lOADING THE lISTVIEW WITH ALL THE NAMES
        j = 0

        ' Columns are rebuilt from scratch so that a renamed, added or removed item in ComboBox2
        ' shows up as a header.
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear() ' Clearing the list view
        ListView1.Columns.Add("Name")

        ' This loop adds the columns only if List is 0 on entry, which is why it is reset to 0
        ' after every use.
        While List <> ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        End While

        List = 0
        Itemc = 0
        Namec = 0
        ListView1.Items.Clear()
        Do Until Namec = ComboBox1.Items.Count
            ' Names whose Namestatus is 1 get no row at all.
            If Namestatus(Namec) <> 1 Then
                Dim item As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))

                Do Until Itemc = ComboBox2.Items.Count
                    ' An empty cell still gets a blank subitem, so later subitems stay under the
                    ' right column.
                    If Dates(Namec, Itemc) <> CDate("12:00:00 AM") Then
                        ' A due date on or before today is shown in red; both Formatdate branches
                        ' do the same thing because Datess already holds the chosen format.
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                ' Subitem colours are ignored while the row uses the item's own
                                ' style, so this must be False before ForeColor is set.
                                item.UseItemStyleForSubItems = False
                                ' Subitem 0 is the name, so item Itemc is subitem Itemc+1.
                                item.SubItems(Itemc + 1).ForeColor = Color.Red

                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If
                        ElseIf Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Orange
                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Orange
                            End If
                        Else
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Green
                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Green
                            End If
                        End If
                    Else
                        item.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                Loop
                ' Itemc must go back to 0 before the next name's row, and it is also 0 when the
                ' column sizing loop below starts.
                Itemc = 0
                Namec = Namec + 1
            Else
                Namec = Namec + 1
            End If
        Loop
        Namec = 0

        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        Do Until Itemc = ComboBox2.Items.Count
            ' Hidden items (Itemstatus 1) keep their column but at zero width, so column Itemc+1
            ' still matches item Itemc.
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else
                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        Loop
        Itemc = 0
        ' Restoring the placeholder texts makes the selection guards fire again until a new choice
        ' is made.
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
bail2:
    End Sub

    Private Sub ComboBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles ComboBox1.MouseClick

    End Sub

    ''' <summary>
    ''' Clears data for the selected name and item, then rebuilds ListView1. The Done flag decides
    ''' whether only scheduling details or the whole record is removed.
    ''' </summary>
    Private Sub Button27_Click_1(sender As Object, e As EventArgs) Handles Button27.Click 'Deleting Record
        Dim i, j As Integer
        Dim Y, Z As String

        i = ComboBox1.SelectedIndex
        j = ComboBox2.SelectedIndex

        ' SelectedIndex values were read above, but this text check stops the handler before they
        ' are used.
        If ComboBox1.Text = "Choose name" Or ComboBox2.Text = "Choose item" Then ' making sure the right selections are made
            MsgBox("You must select a name and item from the drop down boxes.", , "Make a selection")
            Exit Sub
        End If

        ' Done set to 0 clears only the scheduling details; any other value clears the dates
        ' themselves.
        If Done = 0 Then ' Deleting details 

            Z = MsgBox("Confirm you want to delete details?", MsgBoxStyle.YesNo, "Delete Details")

            If Z = MsgBoxResult.Yes Then
                TextBox3.Text = ""
                DateScehduledxx(i, j) = CDate("12:00:00 AM")
                Sheddetailsx(i, j) = ""
                Trainer(i, j) = ""
                TextBox3.Text = ""

                ' Datess is rebuilt from Dates, so any extra text it held, such as the "*" or "> "
                ' markers removed at print time, is dropped.
                If Formatdate(j) = "Yes" Then
                    Datess(i, j) = DatePart(DateInterval.Day, Dates(i, j)) & "/" & DatePart(DateInterval.Month, Dates(i, j)) & "/" & DatePart(DateInterval.Year, Dates(i, j))
                Else
                    Datess(i, j) = DatePart(DateInterval.Month, Dates(i, j)) & "/" & DatePart(DateInterval.Year, Dates(i, j))
                End If

                TextBox1.Text = Datess(i, j)

            Else
                Exit Sub  ' in case the user later rethinks
            End If

        Else

            Y = MsgBox("Confirm you want to delete the record for " & ComboBox1.SelectedItem & "  " & ComboBox2.SelectedItem, MsgBoxStyle.YesNo, "Delete Record")
            If Y = MsgBoxResult.No Then Exit Sub

            ' Setting both Dates and Datedone to the empty marker means a later validity change
            ' will not recompute this cell.
            Dates(i, j) = CDate("12:00:00 AM") ' The array is returned to its initial value
            Datess(i, j) = ""
            Datedone(i, j) = CDate("12:00:00 AM")
            ' This branch leaves a single space in Trainer, while the details branch leaves it
            ' empty.
            Trainer(i, j) = " "

        End If

        ' Candidate and Check take the selected texts; Check supplies the item labels used when
        ' printing.
        Candidate(i) = ComboBox1.SelectedItem
        Check(j) = ComboBox2.SelectedItem


        ' LOADIING THE LISTVIEW AGAIN WITH UPDATED CHANGES
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear() ' Clearing the list view
        ListView1.Columns.Add("Name")

        ' Same rebuild and colouring as in the validity handler, so ListView1 reflects the cleared
        ' cell at once.
        While List <> ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        End While


        List = 0
        Itemc = 0
        Namec = 0

        ListView1.Items.Clear()
        Do Until Namec = ComboBox1.Items.Count
            If Namestatus(Namec) <> 1 Then
                Dim item As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))

                Do Until Itemc = ComboBox2.Items.Count
                    If Dates(Namec, Itemc) <> CDate("12:00:00 AM") Then
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Red

                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Red
                            End If
                        ElseIf Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Orange
                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Orange
                            End If
                        Else
                            If Formatdate(Itemc) = "Yes" Then
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Green
                            Else
                                item.SubItems.Add(Datess(Namec, Itemc))
                                item.UseItemStyleForSubItems = False
                                item.SubItems(Itemc + 1).ForeColor = Color.Green
                            End If
                        End If
                    Else
                        item.SubItems.Add("")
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


        ' ComboBox2 is reset but ComboBox1 keeps its name, so another item for the same person can
        ' be cleared next.
        DateTimePicker1.Value = Today
        ComboBox2.Text = "Choose item"
        Button11.Visible = False
        ListView2.Visible = False
        ListView1.Visible = True
        RadioButton1.Enabled = True
        RadioButton2.Enabled = True

    End Sub

    Private Sub ListView2_Click(sender As Object, e As EventArgs) Handles ListView2.Click


    End Sub

    ''' <summary>
    ''' Lists the selected person's dated items in ListView3, then optionally prints them through
    ''' PrintDocument4.
    ''' </summary>
    Private Sub PrintLicenseCopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintLicenseCopyToolStripMenuItem.Click

        Dim y As String
        Dim Printrow As Integer
        ' Only row Namec of this local array is used; it holds the date text shown in ListView3.
        Dim newList(1000, 1000) As String
        SaveToolStripMenuItem.Enabled = False 'In case it being printed is a worker with recent changes

        Itemc = 0
        ' If no name is selected, SelectedIndex is -1.
        Namec = ComboBox1.SelectedIndex

        'code to open listview3 to enable the users to view items to be printed
        ListView3.Visible = True
        ListView3.Items.Clear()
        ListView3.Scrollable = True
        ListView3.Columns.Item(0).Text = "Item"
        Button35.Visible = True

        Do Until Itemc = ComboBox2.Items.Count
            If Dates(Namec, Itemc) <> CDate("12:00:00 AM") Then
                ' xxxDate is formatted straight from Dates, so the printed text never carries the
                ' markers that Datess may contain.
                If Formatdate(Itemc) = "Yes" Then xxxDate(Namec, Itemc) = DatePart(DateInterval.Day, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Month, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Year, Dates(Namec, Itemc)) Else xxxDate(Namec, Itemc) = DatePart(DateInterval.Month, Dates(Namec, Itemc)) & "/" & DatePart(DateInterval.Year, Dates(Namec, Itemc))
                Dim item As ListViewItem = ListView3.Items.Add(ComboBox2.Items(Itemc))
                item.ForeColor = Color.Black

                newList(Namec, Itemc) = Datess(Namec, Itemc)
                ' "*" and "> " markers are removed only from the copy shown in ListView3; Datess
                ' itself is not changed.
                If Datess(Namec, Itemc).Contains("*") Then
                    newList(Namec, Itemc) = Replace(Datess(Namec, Itemc), "*", "", , , vbBinaryCompare)
                End If

                If Datess(Namec, Itemc).Contains("> ") Then
                    newList(Namec, Itemc) = Replace(newList(Namec, Itemc), "> ", "", , , vbBinaryCompare)
                End If


                ' Colour rules match the main list: red up to today, orange inside the warning
                ' window, green beyond it.
                If Dates(Namec, Itemc) <= Today Then
                    item.SubItems.Add(newList(Namec, Itemc))
                    item.UseItemStyleForSubItems = False
                    item.SubItems(1).ForeColor = Color.Red
                ElseIf Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                    item.SubItems.Add(newList(Namec, Itemc))
                    item.UseItemStyleForSubItems = False
                    item.SubItems(1).ForeColor = Color.Orange
                Else
                    item.SubItems.Add(newList(Namec, Itemc))
                    item.UseItemStyleForSubItems = False
                    item.SubItems(1).ForeColor = Color.Green
                End If

                Itemc = Itemc + 1
            Else
                Itemc = Itemc + 1
            End If
        Loop
        Itemc = 0


        y = MsgBox("Do you want to print a copy?", MsgBoxStyle.YesNo, "Print")
        If y = MsgBoxResult.Yes Then
            Linesprinted = 0
            ' Entry and Entry2 are filled from index 0 with the items that have a date, the rows of
            ' ListView3.
            Do Until Linesprinted = ComboBox2.Items.Count
                ' This uses the same test as the ListView3 loop, so Printrow ends equal to
                ' ListView3's row count, which PrintPage uses as the number of entries.
                If Dates(Namec, Linesprinted) <> CDate("12:00:00 AM") Then
                    Entry(Printrow) = Check(Linesprinted)
                    Entry2(Printrow) = xxxDate(Namec, Linesprinted)
                    Printrow = Printrow + 1
                End If
                Linesprinted = Linesprinted + 1
            Loop
            Namec = 0
            Linesprinted = 0 ' Resetting the value of linesprinted since it had to be varied since a while loop was used rather than a for statement

            ' The dialog opens with the document's current printer, and the chosen printer is
            ' copied back only when OK is pressed.
            PrintDialog1.PrinterSettings = PrintDocument4.PrinterSettings
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument4.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument4.DefaultPageSettings.Landscape = False
                PrintDocument4.Print()
            End If

        Else
            ' Answering No returns without disabling this menu item or resetting ComboBox1.
            Namec = 0
            Exit Sub
        End If


        PrintLicenseCopyToolStripMenuItem.Enabled = False
        ComboBox1.Text = "Choose name"
    End Sub

    ''' <summary>
    ''' Draws one page of the Entry/Entry2 rows, continuing from Linesprinted. It asks for more
    ''' pages until every page has been drawn.
    ''' </summary>
    Private Sub PrintDocument4_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument4.PrintPage
        PageUnits(sender, e)

        Dim Drawfont As New Font("ariel", 8, FontStyle.Regular)
        Dim Drawfont1 As New Font("ariel", 14, FontStyle.Regular)
        Dim Drawfont2 As New Font("ariel", 12, FontStyle.Regular)
        Dim TitleFont As New Font("ariel", 10, FontStyle.Regular)
        Dim xpos, ypos As Integer
        Dim Itempen As New Pen(Color.Aqua, 20)

        ' Page layout: the header sits at (30,30) with the date 200 units to the right, and rows
        ' start 30 below it, 20 apart.
        xpos = 30
        ypos = 30

        e.Graphics.DrawString(ComboBox1.SelectedItem.ToString, Drawfont1, Brushes.Black, xpos, ypos)
        xpos = xpos + 200
        e.Graphics.DrawString(Today, Drawfont1, Brushes.Black, xpos, ypos)
        xpos = 30
        ypos = ypos + 30


        ' Each page holds 30 rows; for example, 45 rows gives 2 pages.
        Pages = Math.Ceiling(ListView3.Items.Count / 30) '30 (page length) items to be shown at a time
        ' ItemDueDatesPrintPageIndex counts the pages already printed. Remainder is the index where this page
        ' stops.
        If Pages > ItemDueDatesPrintPageIndex Then
            ' With 45 rows, the first page gives Remainder min(0+30,45)=30 and draws rows 0 to 29.
            ' The second gives min(60,45)=45 and draws rows 30 to 44. With no rows, Pages is 0 and
            ' Remainder is 0, so nothing is drawn.
            Remainder = Math.Min(Linesprinted + 30, ListView3.Items.Count)
        Else
            Remainder = ListView3.Items.Count
        End If

        Do Until Linesprinted = Remainder

            e.Graphics.DrawString(Entry(Linesprinted), Drawfont1, Brushes.Black, xpos, ypos)
            xpos = xpos + 200
            e.Graphics.DrawString(Entry2(Linesprinted), Drawfont1, Brushes.Black, xpos, ypos)
            xpos = 30
            ypos = ypos + 20
            Linesprinted = Linesprinted + 1
        Loop


        ' After the last page, the page counter and Linesprinted are reset so the next print job
        ' starts from row 0.
        ItemDueDatesPrintPageIndex = ItemDueDatesPrintPageIndex + 1
        If ItemDueDatesPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ItemDueDatesPrintPageIndex = 0
            Linesprinted = 0

        End If

    End Sub

End Class
