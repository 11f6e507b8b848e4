Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits Form

    Private Sub InitialEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InitialEntryToolStripMenuItem.Click
    End Sub

    Private Sub AllowInitialDateEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllowInitialDateEntryToolStripMenuItem.Click


        ' If either box still shows its placeholder, the switch is blocked, and either button in
        ' the message box just returns.
        If ComboBox1.Text = "Choose name" Or ComboBox2.Text = "Choose item" Then
            MsgBox("Choose a name and item", MsgBoxStyle.OkCancel, "Selection Needed")

        Else

            'Activates the visibility of the date entry menu
            Button39.Visible = False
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
            Label3.Visible = False
            Label5.Visible = False
            Button29.Visible = False
            Button29.Visible = True
            Button27.Visible = True
            Button1.Visible = False
            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = True
            Label3.Visible = True
            Label5.Visible = True
            Label3.Text = "Date Completed"
            Label5.Text = "Date Due"
            ' Done = 1 marks initial-date mode, where both the completed date and the due date are
            ' entered.
            Done = 1
            Button16.Visible = False

            GroupBox1.Visible = False
            RadioButton1.Visible = False
            RadioButton2.Visible = False

        End If

    End Sub

    Private Sub AllowNormalDateEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllowNormalDateEntryToolStripMenuItem.Click

        If ComboBox1.Text = "Choose name" Or ComboBox2.Text = "Choose item" Then
            MsgBox("Choose a name and item", MsgBoxStyle.OkCancel, "Selection Needed")

        Else


            Button39.Visible = False
            'Activates the visibility of the date entry menu
            Button1.Visible = True
            Label3.Visible = False
            Label5.Visible = False

            Label3.Text = "Completed"
            Label5.Text = "To"

            Button29.Visible = False
            Button27.Visible = False


            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = False
            Button16.Enabled = True
            Button16.Visible = True

            ' Done = 0 marks normal mode, where only the completion date picker is shown.
            Done = 0

        End If
    End Sub


    Private Sub Button28_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button26_Click(sender As Object, e As EventArgs) Handles Button26.Click

        ' The dialog opens with the document's current printer settings, and they are copied back
        ' only on OK, so Cancel prints nothing and keeps the earlier choice.
        PrintDialog1.PrinterSettings = PrintDocument2.PrinterSettings

        'Assigns selected printer to the print document
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument2.PrinterSettings = PrintDialog1.PrinterSettings


            'sets document to print horizontally and prints
            PrintDocument2.DefaultPageSettings.Landscape = True
            PrintDocument2.Print()
        End If

    End Sub

    ''' <summary>
    ''' Prints the ListView4 list: a title with today's date, the picker range, column headings,
    ''' then one row per item.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        PageUnits(sender, e)

        '    'Assign Formats to print result listview
        Dim drFont As Font = New Font("ariel", 8, FontStyle.Regular)
        Dim drFontTitle As Font = New Font("ariel", 14, FontStyle.Regular)
        Dim drFontHead As Font = New Font("ariel", 12, FontStyle.Regular)
        Dim drFontText As Font = New Font("ariel", 10, FontStyle.Regular)

        Dim xpos As Integer = 30
        Dim ypos As Integer = 30
        Dim rowspace As Integer


        ' Built as day/month/year with no leading zeros: the first picker, then " To ", then the
        ' second picker.
        Dateprint = DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value)


        xpos = 30
        ypos = 30

        e.Graphics.DrawString("Completed Training", drFontHead, Brushes.Black, xpos, ypos)
        xpos = xpos + 400
        e.Graphics.DrawString(Today, drFontHead, Brushes.Black, xpos, ypos)
        xpos = 30
        ypos = ypos + 30
        e.Graphics.DrawString(Dateprint, drFontHead, Brushes.Black, xpos, ypos)
        xpos = 30
        ypos = ypos + 30
        e.Graphics.DrawString("Candidate and Item", drFontText, Brushes.Black, xpos, ypos)
        xpos = xpos + 400
        e.Graphics.DrawString("Date Completed, Trainer and Details", drFontText, Brushes.Black, xpos, ypos)
        xpos = 30
        ypos = ypos + 30
        rowspace = 0


        ' Rows go 30 to a page, 15 units apart, from Linesprinted on. The text columns sit at x
        ' 30, 430 and 530.
        For Each itm As ListViewItem In ListView4.Items
            If itm.Index < Linesprinted Or itm.Index >= Linesprinted + 30 Then Continue For

            e.Graphics.DrawString(itm.Text.ToString, drFontText, Brushes.Black, xpos, ypos)
            xpos = xpos + 400
            e.Graphics.DrawString(itm.SubItems(1).Text, drFontText, Brushes.Black, xpos, ypos)
            xpos = xpos + 100
            e.Graphics.DrawString(itm.SubItems(2).Text, drFontText, Brushes.Black, xpos, ypos)
            ypos = ypos + 15
            xpos = 30
        Next
        Linesprinted = Linesprinted + 30
        If Linesprinted < ListView4.Items.Count Then e.HasMorePages = True Else Linesprinted = 0
        drFont.Dispose() : drFontTitle.Dispose() : drFontHead.Dispose() : drFontText.Dispose()
        Exit Sub

    End Sub

    ''' <summary>
    ''' Prints the ListBox2 lines at 30 per page, 15 units apart, across as many pages as Pages
    ''' allows.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        PageUnits(sender, e)

        '    'Assign Formats to print result listview
        Dim drFont As Font = New Font("ariel", 8, FontStyle.Regular)
        Dim drFontTitle As Font = New Font("ariel", 14, FontStyle.Regular)
        Dim drFontHead As Font = New Font("ariel", 12, FontStyle.Regular)
        Dim drFontText As Font = New Font("ariel", 10, FontStyle.Regular)
        Dim myPen As New Pen(Drawing.Color.Aqua, 20)
        Dim xpos As Integer
        Dim ypos As Integer
        Dim Rowsprinted As Integer

        xpos = 30
        ypos = 30
        ' Pages rounds up at 30 lines per page, so 65 lines give 3 pages and exactly 30 lines give
        ' 1.
        Pages = Math.Ceiling(ListBox2.Items.Count / 30)

        ' Remainder is the index this page's loop stops before: 30 lines past where the previous
        ' page stopped, or the end of the list.
        If SearchListPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListBox2.Items.Count)
        Else
            Remainder = ListBox2.Items.Count
        End If
        While Not Linesprinted = Remainder
            e.Graphics.DrawString(ListBox2.Items(Linesprinted).ToString, drFontText, Brushes.Black, xpos, ypos)

            Rowsprinted = Rowsprinted + 1
            ypos = ypos + 15
            Linesprinted = Linesprinted + 1
        End While
        SearchListPrintPageIndex = SearchListPrintPageIndex + 1
        If SearchListPrintPageIndex < Pages Then

            e.HasMorePages = True

        Else
            e.HasMorePages = False
            ' The counters are cleared only after the last page, so the next print job starts
            ' again from the first line.
            SearchListPrintPageIndex = 0
            Linesprinted = 0
        End If
        drFont.Dispose() : drFontTitle.Dispose() : drFontHead.Dispose() : drFontText.Dispose() : myPen.Dispose()

    End Sub

    Private Sub Button8_Click_1(sender As Object, e As EventArgs) Handles Button8.Click

        PrintDialog1.PrinterSettings = PrintDocument3.PrinterSettings

        'Assigns selected printer to the print document
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument3.PrinterSettings = PrintDialog1.PrinterSettings


            'sets document to print horizontally and prints
            PrintDocument3.DefaultPageSettings.Landscape = True
            PrintDocument3.Print()
        End If


    End Sub

    Private Sub Button10_Click_1(sender As Object, e As EventArgs) Handles Button10.Click

        Label3.Visible = False
        Label5.Visible = False
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        ' Both pickers go back to today when this panel closes, so the next range starts from a
        ' known value.
        DateTimePicker1.Value = Today
        DateTimePicker2.Value = Today
        Button23.Visible = False
        Button9.Visible = False

        'Makes the boxes for choosing name and item selection
        'available
        Button10.Visible = False
        ComboBox1.Enabled = True
        ComboBox2.Enabled = True
    End Sub

    ''-------------------END OF DRAWING CODES-------------------'
    Private Sub AddNameToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AddNameToolStripMenuItem1.Click

        'Makes the maximum number of names limited to 1000
        If ComboBox1.Items.Count = 1000 Then
            MsgBox("The maximum number of names has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
            Exit Sub
        End If

        'n is a temporary variable to receive entry
        Dim n As String
        n = InputBox("Enter name", "Name Entry", "")
        'If the input is empty then exit sub
        If n = "" Then Exit Sub
        ComboBox1.Items.Add(n)
        'Keeps track of loop use on add name for number of items
        FirstComboSelection = ComboBox1.Items.Count

        'Initiate iteration of clr array for color change
        'On the currently newly chosen name number form a loop to set all items of the chosen name all the 30 slots
        'filled by items to 0
        Dim Count As Integer
        Count = ComboBox1.Items.Count
        Itemc = 0
        ' Clears all 32 slots in the new name's row (index Count - 1), no matter how many items
        ' exist.
        While Not Itemc = 32
            'This erases text later inserted into the array when the name and removed and one enters a 
            'new one with same selection number
            candidatesros(Count - 1, Itemc) = ""

            'Color change to all the 30 spaces on the chosen name is set to white
            clrtext(Count - 1, Itemc) = "White"

            'The background and foreground colors are set to white for white color on all 30 slots over all the
            '32 items of the chosen name
            CellColors(Count - 1, Itemc) = Color.FromName("White")

            'Increase item loop index
            Itemc = Itemc + 1


        End While

        ' Itemc and Namec are form-level counters shared by these loops. Each loop assumes it
        ' starts at 0, so they are reset after every use.
        Itemc = 0

        ' The new row may still hold a removed name's entries, so it is cleared for every item.
        Namestatus(Count - 1) = 0
        While Not Itemc = ComboBox2.Items.Count
            ClearCell(Count - 1, Itemc)
            Itemc = Itemc + 1
        End While
        Itemc = 0

        'Populates other items fully when selecting a name
        'Relevant items also needs addition

        List = 0
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ' Column 0 holds the name, so item i lives in column i + 1 and in SubItems(i + 1).
        ListView1.Columns.Add("Name")


        'This loop sets the original column header to Name
        While (Not List = ComboBox2.Items.Count)
            ListView1.View = View.Details

            ListView1.Columns.Add(ComboBox2.Items(List))

            List = List + 1
        End While

        'Variable list is again set to 0
        List = 0


        While Not Namec = ComboBox1.Items.Count

            ' Names with status 1 get no row, but Namec still advances so the arrays stay aligned
            ' with ComboBox1 positions.
            If Namestatus(Namec) = 1 Then
                Namec = Namec + 1
            Else


                Dim lvi As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                While Not Itemc = ComboBox2.Items.Count

                    ' A date equal to midnight with no date part is the unset value, and such a
                    ' cell is left blank.
                    If Dates(Namec, Itemc) <> CDate("12:00:00 AM") Then

                        'The following items for date comparison are rewritten from scratch to solve the problem for browse name of not illustrating the final date

                        If Dates(Namec, Itemc) <= Today Then

                            If Formatdate(Itemc) = "Yes" Then
                                lvi.SubItems.Add(Datess(Namec, Itemc))
                                lvi.UseItemStyleForSubItems = False
                                lvi.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                lvi.SubItems.Add(Datess(Namec, Itemc))
                                lvi.UseItemStyleForSubItems = False
                                lvi.SubItems(Itemc + 1).ForeColor = Color.Red

                            End If
                        Else

                            ' Orange when today falls strictly inside the WarningMonths before the
                            ' due date. With WarningMonths = 2, a due date one month away is
                            ' orange and three months away is green. A due date of today is
                            ' red above.
                            If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then

                                If Formatdate(Itemc) = "Yes" Then
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Orange

                                End If

                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Green

                                End If

                            End If
                        End If
                    Else
                        ' Every item adds exactly one subitem, even a blank one, so SubItems(Itemc
                        ' + 1) always points at the cell just added.
                        lvi.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                End While
                ' Reset so the next name's inner loop starts again at the first item.
                Itemc = 0
                Namec = Namec + 1
            End If

        End While
        Namec = 0
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)


        'Hides the columns of inactive items and resizes the others
        While Not Itemc = ComboBox2.Items.Count
            If Itemstatus(Itemc) = 1 Then
                ' Inactive items are hidden by zero width rather than removed, so column positions
                ' keep matching item indexes.
                ListView1.Columns(Itemc + 1).Width = 0
            Else

                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1

        End While

        Itemc = 0
        'If enabled it gets the I event data loss after close on row edit
        'To enable now a temporary solution for the data loss artefact problem
        FirstComboSelection = ComboBox1.Items.Count
        Count = 0
        While Not Count = FirstComboSelection

            LeftList(Count) = ComboBox1.Items(Count)
            ' Keeps a copy of each name with " - " removed, so "A - B" becomes "AB".
            If (LeftList(Count).Contains(" - ")) Then
                LeftList(Count) = LeftList(Count).Replace(" - ", "")
            End If
            Count = Count + 1
        End While
        Count = 0
    End Sub

    ''' <summary>
    ''' Empties one name and item cell, as a cell that was never entered, for a new or freed row or column.
    ''' </summary>
    Private Sub ClearCell(n As Integer, i As Integer)
        Dates(n, i) = "12:00:00 AM"
        Datedone(n, i) = "12:00:00 AM"
        DateScehduledxx(n, i) = "12:00:00 AM"
        Datess(n, i) = Nothing
        Trainer(n, i) = Nothing
        SchDate(n, i) = Nothing
        Expired(n, i) = Nothing
        Sheddetailsx(n, i) = Nothing
    End Sub

    Private Sub AddItemToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AddItemToolStripMenuItem1.Click

        'Makes the maximum number of items limited to 1000
        Dim CountItm As Integer

        If ComboBox2.Items.Count = 1000 Then
            MsgBox("The maximum number of items has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
            Exit Sub
        End If

        'k is input entry which is added to the list of items
        Dim k As String
        Dim Days As String
        Dim Day As String
        Dim FullView As String
        Dim Months As String

        k = InputBox("Enter item", "Item Entry", "")
        'If the input is empty then exit sub 
        If k = "" Then Exit Sub

        Months = MsgBox("Enter validity in months?", MsgBoxStyle.YesNoCancel, "Validity Interval Type")

        If Months = MsgBoxResult.Cancel Then Exit Sub

        If Months = MsgBoxResult.Yes Then
            Day = "months"
        Else
            Day = "days"
        End If
        ' Val reads leading digits and gives 0 for empty or non-numeric text. For example, "12x"
        ' gives 12, while "abc" gives 0 and exits at the next check.
        Days = Val(InputBox("For how many " & Day & " is this item valid?", "Validity", ""))

        If Days = 0 Then Exit Sub

        FullView = MsgBox("View full date?", MsgBoxStyle.YesNoCancel, "Date Format To Use")

        If FullView = MsgBoxResult.Cancel Then Exit Sub


        ' The item is added only after every prompt has succeeded, so cancelling any prompt leaves
        ' the list and the arrays unchanged.
        ComboBox2.Items.Add(k)

        'Record number of days item is valid for
        Validity(ComboBox2.Items.Count - 1) = Days

        'Record which interval days or month 
        If Months = MsgBoxResult.Yes Then
            Interval(ComboBox2.Items.Count - 1) = "Month"
            Day = "months"

        Else
            Interval(ComboBox2.Items.Count - 1) = "Day"
            Day = "days"
        End If


        'Record Date format for entering for item
        If FullView = MsgBoxResult.Yes Then
            Formatdate(ComboBox2.Items.Count - 1) = "Yes"

        Else
            Formatdate(ComboBox2.Items.Count - 1) = "No"

        End If


        ' The new column may still hold a removed item's entries, so it is cleared for every name.
        CountItm = ComboBox2.Items.Count - 1
        Itemstatus(CountItm) = 0
        While Not Namec = ComboBox1.Items.Count
            ClearCell(Namec, CountItm)
            Namec = Namec + 1
        End While
        Namec = 0

        ' Opens the item list so the new entry is shown.
        ComboBox2.DroppedDown = True


        'Shows other items fully when selecting a name
        'Relevant items also needs addition

        List = 0
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ListView1.Columns.Clear()
        ListView1.Columns.Add("Name")


        'This loop sets the original column header to Name
        While (Not List = ComboBox2.Items.Count)
            ListView1.View = View.Details

            ListView1.Columns.Add(ComboBox2.Items(List))

            List = List + 1
        End While

        'Variable list is again set to 0
        List = 0


        While Not Namec = ComboBox1.Items.Count

            If Namestatus(Namec) = 1 Then
                Namec = Namec + 1
            Else


                Dim lvi As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))
                While Not Itemc = ComboBox2.Items.Count

                    If Dates(Namec, Itemc) <> CDate("12:00:00 AM") Then
                        If Dates(Namec, Itemc) <= Today Then

                            If Formatdate(Itemc) = "Yes" Then
                                lvi.SubItems.Add(Datess(Namec, Itemc))
                                lvi.UseItemStyleForSubItems = False
                                lvi.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                lvi.SubItems.Add(Datess(Namec, Itemc))
                                lvi.UseItemStyleForSubItems = False
                                lvi.SubItems(Itemc + 1).ForeColor = Color.Red

                            End If
                        Else

                            If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then

                                If Formatdate(Itemc) = "Yes" Then
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Orange

                                End If

                            Else
                                If Formatdate(Itemc) = "Yes" Then
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    lvi.SubItems.Add(Datess(Namec, Itemc))
                                    lvi.UseItemStyleForSubItems = False
                                    lvi.SubItems(Itemc + 1).ForeColor = Color.Green

                                End If

                            End If
                        End If


                    Else
                        lvi.SubItems.Add("")
                    End If
                    Itemc = Itemc + 1
                End While
                Itemc = 0
                Namec = Namec + 1
            End If

        End While
        Namec = 0
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)


        'Hides the columns of inactive items and resizes the others
        While Not Itemc = ComboBox2.Items.Count
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else

                ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1

        End While


        Itemc = 0

        'If enabled it gets the I event data loss after close on row edit
        'To enable now a temporary solution for the data loss artefact problem
        CountItm = 0
        SecondComboSelection = ComboBox2.Items.Count
        While Not CountItm = SecondComboSelection

            ' Keeps a copy of each item with " - " removed, so "A - B" becomes "AB".
            RightList(CountItm) = ComboBox2.Items(CountItm)
            If (RightList(CountItm).Contains(" - ")) Then
                RightList(CountItm) = RightList(CountItm).Replace(" - ", "")
            End If
            CountItm = CountItm + 1
        End While

        CountItm = 0

        Exit Sub

    End Sub

    Private Sub EditNameToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditNameToolStripMenuItem1.Click
        Button14.Visible = True
        Button3.Visible = True
        Button6.Visible = True
        Button19.Visible = True
    End Sub

    Private Sub EditItemToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditItemToolStripMenuItem1.Click
        Button15.Visible = True
        Button4.Visible = True
        Button7.Visible = True
        Button20.Visible = True

    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs)
        PageNo = 1
        Pages = 0
        If ListBox2.Visible = True Then


            PrintDialog1.PrinterSettings = PrintDocument3.PrinterSettings

            'Assigns selected printer to the print document
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument3.PrinterSettings = PrintDialog1.PrinterSettings

                'sets document to print horizontally and prints
                PrintDocument3.DefaultPageSettings.Landscape = True
                PrintDocument3.Print()
            End If
        End If
        If ListBox1.Visible = True Then


            PrintDialog1.PrinterSettings = PrintDocument6.PrinterSettings

            'Assigns selected printer to the print document
            If PrintDialog1.ShowDialog() = DialogResult.OK Then
                PrintDocument6.PrinterSettings = PrintDialog1.PrinterSettings

                'sets document to print horizontally and prints
                PrintDocument6.DefaultPageSettings.Landscape = True
                PrintDocument6.Print()
            End If
        End If


    End Sub

    Private Sub Button12_Click_1(sender As Object, e As EventArgs) Handles Button12.Click
        ListBox1.Visible = False
        ListView7.Visible = False
        Scheduled = "No"
        Done = 0
        ListView6.Visible = False

        If ListView4.Visible = True Then
            ListView1.Visible = True
            ListView4.Visible = False
            ListView4.Items.Clear()
            Button9.Visible = True
            TextBox3.Visible = False
            Button25.Visible = False
            Button12.Visible = False
            Button23.Visible = False
            Button9.Visible = False
            Label6.Visible = False
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True

        End If


        If ListBox2.Visible = True Then
            If Searchlist = "Future" Then
                ListBox2.Visible = False
                Button25.Visible = False
                ListView1.Visible = True
                Searchlist = "None"
                Button12.Visible = False
                Label6.Visible = False
                ComboBox1.Enabled = True
                ComboBox2.Enabled = True


            Else

                ListBox2.Visible = False
                Button25.Visible = False
                ListView1.Visible = True
                Searchlist = "None"
                Button12.Visible = False
                Label6.Visible = False
                ComboBox1.Enabled = True
                ComboBox2.Enabled = True

            End If


        End If
        If ListView2.Visible = True Then
            ListView1.Visible = True
            ListView2.Visible = False
            ListView2.Items.Clear()
            Button9.Visible = True
            TextBox3.Visible = False
            Button25.Visible = False
            Button12.Visible = False
            Button23.Visible = False
            Button9.Visible = False
            Label6.Visible = False
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True

        End If
        If Done = 1 Then
            Label3.Visible = True
            Label5.Visible = True
            DateTimePicker1.Visible = True
            DateTimePicker2.Visible = True
            Button29.Visible = True

        End If


        Label6.Visible = False
        TextBox3.Visible = False
        Button16.Visible = False

        'Regain the visibility of the name and item selection area1
        ComboBox1.Visible = True
        ComboBox2.Visible = True

        'Close the date entry section
        Label3.Visible = False
        Label5.Visible = False
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        Button29.Visible = False

        Button39.Visible = False

    End Sub

    Private Sub Button13_Click_1(sender As Object, e As EventArgs) Handles Button13.Click
        Label3.Text = "From"
        Label5.Text = "To"

        Label3.Visible = True
        Label5.Visible = True
        DateTimePicker1.Visible = True
        ' The From/To range starts as a single day, today to today.
        DateTimePicker1.Value = Today
        DateTimePicker2.Visible = True
        DateTimePicker2.Value = Today
        Button9.Visible = True
        Button13.Visible = False
        Button10.Visible = True
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

End Class
