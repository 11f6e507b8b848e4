' Builds the roster grid in ListView5 and prints three text lists, all through handlers on Form1.
' The roster handlers fill ComboBox2 with date labels, then rebuild ListView5 from date index
' Viewed on. They show only names whose Filtered flag is 1, and take each cell's text from
' Candidatesros and its colour from Clrtext. Each print path has two parts: a menu click copies
' lines into the shared Listeditems array, then PrintDocument.Print raises PrintPage once per
' page. The page handlers share Linesprinted, Pages and Remainder, and each keeps its own page
' index. Namec, Itemc and List are form-level counters that each rebuild resets to 0 when it
' finishes.
Imports System.ComponentModel
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Removes the chosen name from the grid by clearing its Filtered flag, then rebuilds the 32
    ''' date labels and the grid. It needs a real selection: the placeholder text "Choose name" or a
    ''' SelectedIndex of -1 shows a message instead.
    ''' </summary>
    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click
        If Not ComboBox1.Text = "Choose name" And ComboBox1.SelectedIndex <> -1 Then
            Button48.Left = 399
            Button49.Visible = True
            FilterActive = 1
            Filtered(ComboBox1.SelectedIndex) = 0
            ' List is a shared counter; it starts at Viewed here so that the header loop below
            ' adds only the dates from Viewed onward.
            List = Viewed
            Dim D As Integer = 1
            Dim S As Integer = 0
            ComboBox2.Items.Clear()
            ' Date labels are day/month without leading zeros, so 3 March gives "3/3". Index 0 is
            ' Startdate itself, and the loop fills indices 1 to 31, each one day after the one
            ' before, so ComboBox2 ends with 32 entries.
            Rosterdates(0) = Startdate
            Rosterdatest(0) = DatePart(DateInterval.Day, Rosterdates(0)) & "/" & DatePart(DateInterval.Month, Rosterdates(0))
            ComboBox2.Items.Add(Rosterdatest(0))
            Do Until D = 32
                Rosterdates(D) = Rosterdates(S).AddDays(1)
                Rosterdatest(D) = DatePart(DateInterval.Day, Rosterdates(D)) & "/" & DatePart(DateInterval.Month, Rosterdates(D))
                ComboBox2.Items.Add(Rosterdatest(D))
                ' ComboBox3 is not cleared in this handler, so each click appends 31 more numbers,
                ' continuing from the current ItemTotal.
                ComboBox3.Items.Add(ItemTotal)
                D = D + 1
                S = S + 1
                ItemTotal = ItemTotal + 1
            Loop
            D = 1
            S = 0
            ListView5.Columns.Clear()
            ListView5.Items.Clear()
            ListView5.Columns.Add("Name")
            ' Column 0 is "Name", followed by one column per date from Viewed to the last
            ' ComboBox2 entry; with Viewed 5 there are 27 date columns.
            Do Until List = ComboBox2.Items.Count
                ListView5.View = View.Details
                ListView5.Columns.Add(ComboBox2.Items.Item(List))
                List = List + 1
            Loop
            List = 0
            Itemc = 0
            ' Namec and Itemc are fields, not locals, so this loop depends on Namec being 0 on
            ' entry, which each rebuild restores at its end.
            Do Until Namec = ComboBox1.Items.Count
                If Filtered(Namec) = 1 Then
                    Dim L1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items.Item(Namec))
                    Do Until Itemc = ComboBox2.Items.Count
                        ' Dates before Viewed have no column, so they are skipped while Itemc
                        ' still advances.
                        If Itemc >= Viewed Then
                            ' The text "#ERROR 448#" marks a cell with no entry. It becomes an
                            ' empty sub-item, so the following cells stay under their own date
                            ' columns.
                            If Not Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                                L1.SubItems.Add(Candidatesros(Namec, Itemc))
                                ' Clrtext holds a colour name that Color.FromName turns into a
                                ' Color, which is kept in CellColors for the same name and date.
                                CellColors(Namec, Itemc) = Color.FromName(Clrtext(Namec, Itemc))
                                ' Colours set on single sub-items only appear once
                                ' UseItemStyleForSubItems is False.
                                L1.UseItemStyleForSubItems = False
                                ' Sub-item 0 holds the name, so date index Itemc lands at Itemc +
                                ' 1 - Viewed; with Viewed 5, date index 7 is sub-item 3.
                                L1.SubItems(Itemc + 1 - Viewed).ForeColor = CellColors(Namec, Itemc)
                            Else
                                L1.SubItems.Add("")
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
            ' Reset the shared counters so the next rebuild starts at the first name and date.
            Namec = 0
            Itemc = 0
            Dim counter As Integer = 0
            ' Every column, Name included, is first set to width 50; then only the Name column is
            ' resized to fit its longest text.
            While counter < ListView5.Columns.Count
                ListView5.Columns(counter).Width = 50
                counter = counter + 1
            End While
            counter = 0
            ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
        Else
            MsgBox("Select a name", , "Name Selection")
        End If
    End Sub

    ''' <summary>
    ''' Unlike Button49 this leaves the Filtered flags and the ComboBox2 labels as they are, and
    ''' hides Button47.
    ''' </summary>
    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click
        ' Viewed and Currentdate both take the chosen date index. The grid is then rebuilt from
        ' that date on, using the current Filtered flags. With no date chosen there is nothing to
        ' rebuild from.
        If ComboBox2.SelectedIndex = -1 Then Exit Sub
        Viewed = ComboBox2.SelectedIndex
        Currentdate = ComboBox2.SelectedIndex
        Button47.Visible = False
        Dim D As Integer = 0
        List = Viewed
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")
        Do Until List = ComboBox2.Items.Count
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items.Item(List))
            List = List + 1
        Loop
        List = 0
        Itemc = 0
        Do Until Namec = ComboBox1.Items.Count
            If Filtered(Namec) = 1 Then
                Dim L1 As ListViewItem = ListView5.Items.Add(ComboBox1.Items.Item(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    If Itemc >= Viewed Then
                        If Not Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                            L1.SubItems.Add(Candidatesros(Namec, Itemc))
                            CellColors(Namec, Itemc) = Color.FromName(Clrtext(Namec, Itemc))
                            L1.UseItemStyleForSubItems = False
                            ' The sub-item index uses ComboBox2.SelectedIndex, which equals Viewed
                            ' after the assignments above.
                            L1.SubItems(Itemc + 1 - ComboBox2.SelectedIndex).ForeColor = CellColors(Namec, Itemc)
                            ' Only date columns that get a real entry in at least one row are
                            ' narrowed to 50; the others keep the width Columns.Add gave them.
                            ListView5.Columns(Itemc + 1 - ComboBox2.SelectedIndex).Width = 50
                        Else
                            L1.SubItems.Add("")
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
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub HideRosterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The roster grid and ListBox4 are hidden and shown as a pair.
        ListView5.Visible = False
        ListBox4.Visible = False
    End Sub

    Private Sub UnhideRosterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ListView5.Visible = True
        ListBox4.Visible = True
    End Sub

    Private Sub Button51_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' ListBox4 can be shown again by UnhideRosterToolStripMenuItem_Click, which also shows
        ' ListView5.
        ListBox4.Visible = False
        Button51.Visible = False
    End Sub

    Private Sub Form1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter

    End Sub

    Private Sub RosterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RosterToolStripMenuItem.Click
        ' Uses the Visual Basic default instance of Form8 and opens it without blocking this form.
        Form8.Show
    End Sub

    Private Sub Form1_DockChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DockChanged

    End Sub

    Private Sub Button23_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button23.MouseMove

    End Sub

    Private Sub ContextMenuStrip1_Opening_2(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' Prepares the ListView4 list for PrintDocument8. Listeditems is blanked at indices 0 to 999,
    ''' then filled from Entry once for each ListView4 item, so that item count must fit within both
    ''' arrays.
    ''' </summary>
    Private Sub PrintToolStripMenuItem1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Linesprinted and Pages are shared by all three print documents, so they are reset before
        ' each run.
        Linesprinted = 0
        Pages = 0
        Dim D As Integer = 0
        Do Until D = 1000
            Listeditems(D) = ""
            D = D + 1
        Loop
        D = 0

        Do Until D = ListView4.Items.Count
            Listeditems(D) = Entry(D)
            D = D + 1
        Loop
        D = 0

        ' The dialog starts from the document's saved settings and passes the user's choice back
        ' only on OK, so Cancel prints nothing. Landscape is set after the user's choice, so it
        ' always applies.
        PrintDialog1.PrinterSettings = PrintDocument8.PrinterSettings
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument8.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument8.DefaultPageSettings.Landscape = True
            ' Print raises PrintDocument8_PrintPage once per page until that handler sets
            ' HasMorePages to False.
            PrintDocument8.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draws one page of the completed-items list. A title shows the DateTimePicker1 to
    ''' DateTimePicker2 range as day/month/year, followed by up to 30 lines spaced 15 units apart,
    ''' starting 30 units below the title. Linesprinted carries the next line to draw from one page
    ''' event to the next.
    ''' </summary>
    Private Sub PrintDocument8_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument8.PrintPage
        PageUnits(sender, e)
        ' Fonts and the pen are created for each page and disposed at the end; only newFont4 is
        ' used for drawing.
        Dim newFont As New Font("ariel", 8, FontStyle.Regular)
        Dim newFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim newFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim newFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim Xr As Integer
        Dim Yr As Integer
        Dim newPen As New Pen(Color.Aqua, 20)

        Xr = 30
        Yr = 30
        e.Graphics.DrawString("Completed Items  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value).ToString, newFont4, Brushes.Black, Xr, Yr)
        Yr = Yr + 30
        Pages = Math.Ceiling(ListView4.Items.Count / 30)
        ' CompletedItemsPrintPageIndex counts the pages already drawn in this run. While it is
        ' below Pages, the page ends 30 lines on from where the last one stopped, or at the last
        ' item. With no items, Pages is 0, nothing is drawn below the title, and the run ends
        ' after one page.
        If CompletedItemsPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView4.Items.Count)
        Else
            Remainder = ListView4.Items.Count - Linesprinted
        End If
        Do Until Linesprinted = Remainder
            e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Black, Xr, Yr)
            Yr = Yr + 15
            Linesprinted = Linesprinted + 1
        Loop
        CompletedItemsPrintPageIndex = CompletedItemsPrintPageIndex + 1
        If CompletedItemsPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Resetting the page index and Linesprinted on the last page leaves the state ready
            ' for the next Print call.
            CompletedItemsPrintPageIndex = 0
            Linesprinted = 0
        End If

        newFont.Dispose() : newFont2.Dispose() : newFont3.Dispose() : newFont4.Dispose() : newPen.Dispose()
    End Sub

    ''' <summary>
    ''' Same preparation as for the completed items, but taken from ListView2 and sent to
    ''' PrintDocument9; Entry must hold the ListView2 lines in their order.
    ''' </summary>
    Private Sub PrintToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem4.Click
        Dim D As Integer = 0
        Linesprinted = 0
        Pages = 0
        Do Until D = 1000
            Listeditems(D) = ""
            D = D + 1
        Loop
        D = 0

        Do Until D = ListView2.Items.Count
            Listeditems(D) = Entry(D)
            D = D + 1
        Loop
        D = 0

        PrintDialog1.PrinterSettings = PrintDocument9.PrinterSettings
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument9.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument9.DefaultPageSettings.Landscape = True
            PrintDocument9.Print()
        End If
    End Sub

    ''' <summary>
    ''' Pages the same way as PrintDocument8, but draws each line in the colour named by Col and
    ''' follows it with its trainer in black at x 600.
    ''' </summary>
    Private Sub PrintDocument9_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument9.PrintPage
        PageUnits(sender, e)
        Dim newFont As New Font("ariel", 8, FontStyle.Regular)
        Dim newFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim newFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim newFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim Xr As Integer
        Dim Yr As Integer
        Dim newPen As New Pen(Color.Aqua, 20)

        Xr = 30
        Yr = 30
        e.Graphics.DrawString("Training Requirements  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value).ToString, newFont4, Brushes.Black, Xr, Yr)
        Yr = Yr + 30
        Pages = Math.Ceiling(ListView2.Items.Count / 30)
        ' RequirementsPrintPageIndex is this document's own page counter. It is kept apart from
        ' CompletedItemsPrintPageIndex and RequirementsCriteriaPrintPageIndex, which count pages
        ' for the other two documents.
        If RequirementsPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView2.Items.Count)
        Else
            Remainder = ListView2.Items.Count - Linesprinted
        End If
        Do Until Linesprinted = Remainder
            ' Only "Red", "Orange" and "Green" draw the entry text. Any other Col value leaves the
            ' left side blank, while the trainer is still drawn and the line still counts toward
            ' the page.
            If Col(Linesprinted) = "Red" Then
                e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Red, Xr, Yr)
            Else
                If Col(Linesprinted) = "Orange" Then
                    e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Orange, Xr, Yr)
                Else
                    If Col(Linesprinted) = "Green" Then
                        e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Green, Xr, Yr)
                    End If
                End If
            End If

            Xr = 600
            ' ToString is called on Trainerl, so each printed index needs a trainer string that is
            ' not Nothing.
            e.Graphics.DrawString((Trainerl(Linesprinted)).ToString(), newFont4, Brushes.Black, Xr, Yr)
            ' Xr returns to 30 so the next line starts at the left margin again.
            Xr = 30

            Yr = Yr + 15
            Linesprinted = Linesprinted + 1
        Loop
        RequirementsPrintPageIndex = RequirementsPrintPageIndex + 1
        If RequirementsPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            RequirementsPrintPageIndex = 0
            Linesprinted = 0
        End If
        newFont.Dispose() : newFont2.Dispose() : newFont3.Dispose() : newFont4.Dispose() : newPen.Dispose()
    End Sub

    Private Sub ContextMenuStrip6_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip6.Opening

    End Sub

    ''' <summary>
    ''' Adds a ListView6 row for each ListView2 index whose Entryx text contains "scheduled",
    ''' matched case-sensitively, and whose Col is Red, Orange or Green. ListView6 is not cleared
    ''' first, so calling this again adds the same rows again.
    ''' </summary>
    Private Sub SeeSchedulingToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim D As Integer
        Do Until D = ListView2.Items.Count
            If Entryx(D).Contains("scheduled") Then
                If Col(D) = "Red" Then
                    Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                    L.ForeColor = Color.Red
                    L.SubItems.Add(Trainerl(D))
                    ' The entry takes the item colour, and turning off UseItemStyleForSubItems
                    ' keeps the trainer sub-item black.
                    L.UseItemStyleForSubItems = False
                    L.SubItems(1).ForeColor = Color.Black
                Else
                    If Col(D) = "Orange" Then
                        Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                        L.ForeColor = Color.Orange
                        L.SubItems.Add(Trainerl(D))
                        L.UseItemStyleForSubItems = False
                        L.SubItems(1).ForeColor = Color.Black
                    Else
                        If Col(D) = "Green" Then
                            Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                            L.ForeColor = Color.Green
                            L.SubItems.Add(Trainerl(D))
                            L.UseItemStyleForSubItems = False
                            L.SubItems(1).ForeColor = Color.Black
                        End If
                    End If
                End If

            End If
            D = D + 1

        Loop
    End Sub

    ''' <summary>
    ''' Rebuilds the scheduled list. ListView6 is cleared, and each scheduled ListView2 entry is
    ''' packed at index DD into Entryxx, Trainerxx and Colxx. Those arrays then feed
    ''' PrintToolStripMenuItem5_Click and PrintDocument10_PrintPage.
    ''' </summary>
    Private Sub SseeSchedulingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SseeSchedulingToolStripMenuItem.Click
        Dim D As Integer = 0
        ' Colxx is not blanked here; only its indices below the final DD are overwritten.
        Do Until D = 1000
            Listeditems(D) = ""
            Entryxx(D) = ""
            Trainerxx(D) = ""
            D = D + 1
        Loop
        D = 0
        ListView6.Items.Clear()
        Dim DD As Integer
        Do Until D = ListView2.Items.Count
            If Entryx(D).Contains("scheduled") Then
                Trainerxx(DD) = Trainerl(D)
                ' Removing "*" and "> " writes back into Entry itself, so any later preparation
                ' that reads Entry also sees the stripped text.
                Entry(D) = Entry(D).Replace("*", "")
                Entry(D) = Entry(D).Replace("> ", "")
                Entryxx(DD) = Entry(D)
                Colxx(DD) = Col(D)
                ' DD advances for every scheduled entry, but a ListView6 row is added only for
                ' Red, Orange or Green. Packed index and row number therefore match only while
                ' every scheduled entry has one of those colours.
                DD = DD + 1
                If Col(D) = "Red" Then
                    Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                    L.ForeColor = Color.Red
                    L.SubItems.Add(Trainerl(D))
                    L.UseItemStyleForSubItems = False
                    L.SubItems(1).ForeColor = Color.Black
                Else
                    If Col(D) = "Orange" Then
                        Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                        L.ForeColor = Color.Orange
                        L.SubItems.Add(Trainerl(D))
                        L.UseItemStyleForSubItems = False
                        L.SubItems(1).ForeColor = Color.Black
                    Else
                        If Col(D) = "Green" Then
                            Dim L As ListViewItem = ListView6.Items.Add(Entry(D))
                            L.ForeColor = Color.Green
                            L.SubItems.Add(Trainerl(D))
                            L.UseItemStyleForSubItems = False
                            L.SubItems(1).ForeColor = Color.Black
                        End If
                    End If
                End If

            End If
            D = D + 1

        Loop
        ListView6.Visible = True

    End Sub

    ''' <summary>
    ''' Pages the same way as PrintDocument9, but over ListView6's row count, taking colours from
    ''' Colxx and trainers from Trainerxx.
    ''' </summary>
    Private Sub PrintDocument10_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument10.PrintPage
        PageUnits(sender, e)
        Dim newFont As New Font("ariel", 8, FontStyle.Regular)
        Dim newFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim newFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim newFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim Xr As Integer
        Dim Yr As Integer
        Dim newPen As New Pen(Color.Aqua, 20)

        Xr = 30
        Yr = 30
        e.Graphics.DrawString("Training Requirements  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value).ToString, newFont4, Brushes.Black, Xr, Yr)
        Yr = Yr + 30
        Pages = Math.Ceiling(ListView6.Items.Count / 30)
        ' RequirementsCriteriaPrintPageIndex counts the pages of this document. Rows come from
        ' Entryxx, Trainerxx and Colxx, which are packed from index 0, so line N matches the Nth
        ' scheduled entry.
        If RequirementsCriteriaPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView6.Items.Count)
        Else
            Remainder = ListView6.Items.Count - Linesprinted
        End If
        Do Until Linesprinted = Remainder
            If Colxx(Linesprinted) = "Red" Then
                e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Red, Xr, Yr)
            Else
                If Colxx(Linesprinted) = "Orange" Then
                    e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Orange, Xr, Yr)
                Else
                    If Colxx(Linesprinted) = "Green" Then
                        e.Graphics.DrawString((Listeditems(Linesprinted)).ToString(), newFont4, Brushes.Green, Xr, Yr)
                    End If
                End If
            End If

            Xr = 600
            e.Graphics.DrawString((Trainerxx(Linesprinted)).ToString(), newFont4, Brushes.Black, Xr, Yr)
            Xr = 30

            Yr = Yr + 15
            Linesprinted = Linesprinted + 1
        Loop
        RequirementsCriteriaPrintPageIndex = RequirementsCriteriaPrintPageIndex + 1
        If RequirementsCriteriaPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            RequirementsCriteriaPrintPageIndex = 0
            Linesprinted = 0
        End If
        newFont.Dispose() : newFont2.Dispose() : newFont3.Dispose() : newFont4.Dispose() : newPen.Dispose()
    End Sub

    ''' <summary>
    ''' Copies Entryxx into Listeditems for each ListView6 row.
    ''' SseeSchedulingToolStripMenuItem_Click must have filled ListView6 and the packed arrays
    ''' first. Listeditems is not blanked here, but the page loop never reads past the row count.
    ''' </summary>
    Private Sub PrintToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem5.Click
        ' D starts at 0, the Visual Basic default for an Integer.
        Dim D As Integer

        Linesprinted = 0
        Pages = 0
        Do Until D = ListView6.Items.Count
            Listeditems(D) = Entryxx(D)
            D = D + 1
        Loop
        D = 0
        PrintDialog1.PrinterSettings = PrintDocument10.PrinterSettings
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument10.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument10.DefaultPageSettings.Landscape = True
            PrintDocument10.Print()
        End If
    End Sub

    Private Sub ContextMenuStrip7_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip7.Opening

    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        ' Only hides the scheduled list; its rows stay until the next rebuild clears them.
        ListView6.Visible = False
    End Sub

End Class
