Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Inserts a new name at the form-level index Insertname, which must already be set to a value
    ''' from 0 to the current name count. It moves every per-name and per-cell array down one row
    ''' from that index, fills the new row, rebuilds ListView1 from the arrays, hides the action
    ''' buttons and refreshes LeftList. If the user cancels or enters no name, only the buttons are
    ''' hidden.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' After an insert the shift writes to index Count. The cap of 1000 therefore means each
        ' per-name array needs index 1000.
        If ComboBox1.Items.Count = 1000 Then
            ' Nothing is inserted or shifted at the cap. The name buttons stay visible.
            MsgBox("The maximum number of names has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
        Else
            Dim Inputname As String = InputBox("Enter name to insert.", "Insert Name")
            ' An empty or cancelled name only hides the buttons and changes no data.
            If Inputname = "" Then
                Button3.Visible = False
                Button6.Visible = False
                Button14.Visible = False
                Button19.Visible = False
            Else
                ' Items.Insert throws if Insertname is below 0 or above the current count. It runs
                ' before any array is touched, so a bad index leaves the arrays unshifted.
                ComboBox1.Items.Insert(Insertname, Inputname)

                Itemc = 0
                ' Selected holds the insert index. It is the stop value for every down-shift
                ' below, so each shift ends after copying into the row just below the new name.
                Dim Selected As Integer = Insertname
                Naming = Selected
                Dim Nameitemcount As Integer = ComboBox1.Items.Count
                ' The outer loop walks every item column, and each column is shifted on its own.
                ' With no items in ComboBox2 no per-cell data moves, but the per-name arrays below
                ' still shift.
                While Not Itemc = ComboBox2.Items.Count

                    ' The name has already been inserted into ComboBox1, so Count is the new
                    ' total. Rows are copied from the bottom up so no row is overwritten before it
                    ' is read. For example, 3 names with an insert at 1 give Count 4, so 3←2 then
                    ' 2←1, and the loop stops at 1.
                    While Not Nameitemcount = Selected
                        ' The eight per-cell arrays must move together. Any new per-cell array has
                        ' to be added here and to the matching shifts in the item insert and item
                        ' delete handlers, or its data falls out of step with the names.
                        Dates(Nameitemcount, Itemc) = Dates(Nameitemcount - 1, Itemc)
                        Datedone(Nameitemcount, Itemc) = Datedone(Nameitemcount - 1, Itemc)
                        Expired(Nameitemcount, Itemc) = Expired(Nameitemcount - 1, Itemc)
                        Trainer(Nameitemcount, Itemc) = Trainer(Nameitemcount - 1, Itemc)
                        SchDate(Nameitemcount, Itemc) = SchDate(Nameitemcount - 1, Itemc)
                        Datess(Nameitemcount, Itemc) = Datess(Nameitemcount - 1, Itemc)
                        DateScehduledxx(Nameitemcount, Itemc) = DateScehduledxx(Nameitemcount - 1, Itemc)
                        Sheddetailsx(Nameitemcount, Itemc) = Sheddetailsx(Nameitemcount - 1, Itemc)


                        Nameitemcount = Nameitemcount - 1
                    End While
                    Itemc = Itemc + 1
                    ' Resetting to Count for each column is what lets the inner loop start again
                    ' from the bottom row.
                    Nameitemcount = ComboBox1.Items.Count
                End While

                Itemc = 0
                Nameitemcount = ComboBox1.Items.Count
                ' Namec is set to 0 here because the grid rebuild further down counts rows with it
                ' from the first name.
                Namec = 0
                Itemc = 0

                ' These three arrays are shifted across a fixed 32 columns, not across the item
                ' count.
                While Not Itemc = 32
                    ' This follows the same bottom-up rule as the per-cell shift. For example, 5
                    ' names with an insert at 2 give Count 6, so the copies are 5←4, 4←3 and 3←2.
                    While Not Nameitemcount = Selected
                        Candidatesros(Nameitemcount, Itemc) = Candidatesros(Nameitemcount - 1, Itemc)
                        CellColors(Nameitemcount, Itemc) = CellColors(Nameitemcount - 1, Itemc)
                        Clrtext(Nameitemcount, Itemc) = Clrtext(Nameitemcount - 1, Itemc)
                        Nameitemcount = Nameitemcount - 1
                    End While
                    Itemc = Itemc + 1
                    Nameitemcount = ComboBox1.Items.Count
                End While
                Itemc = 0
                While Not Itemc = 32
                    ' The new row's 32 entries are blanked after the shift, because the shift
                    ' leaves a copy of the displaced name's entries at this index.
                    Candidatesros(Insertname, Itemc) = ""
                    Itemc = Itemc + 1
                End While
                Itemc = 0
                ' Nameitemcount is already back at Count because the last pass of the 32-column
                ' loop reset it, so this shift starts at the bottom row with no reset of its own.
                While Not Nameitemcount = Selected
                    Namestatus(Nameitemcount) = Namestatus(Nameitemcount - 1)
                    Candidate(Nameitemcount) = Candidate(Nameitemcount - 1)
                    Nameitemcount = Nameitemcount - 1
                End While

                ' Itemc is 0 here from the reset just after the blanking loop, so every item cell
                ' of the new row is cleared.
                While Not Itemc = ComboBox2.Items.Count
                    ' This text marks a cell with no date. The row builders compare against
                    ' exactly this value and show a blank cell, so the marker and every check must
                    ' change together.
                    ClearCell(Insertname, Itemc)
                    Itemc = Itemc + 1
                End While
                Itemc = 0
                ' Status 0 makes the new name show in the grid, because only status 1 hides a row.
                ' Candidate keeps the plain entered text for this row.
                Namestatus(Insertname) = 0
                Candidate(Insertname) = Inputname
                Nameitemcount = 0
                Selected = 0

                ' The grid is rebuilt from nothing. Items and columns are cleared, column 0 is the
                ' name, and each ComboBox2 item adds one column after it.
                ListView1.Items.Clear()
                ListView1.View = View.Details
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Name")
                ' Hidden items still get a column. This keeps subitem positions matching ComboBox2
                ' indices.
                While Not List = ComboBox2.Items.Count
                    ListView1.View = View.Details
                    ListView1.Columns.Add(ComboBox2.Items.Item(List))
                    List = List + 1
                End While
                List = 0
                ' Namec starts at 0 from the reset above. Each name that is not hidden gets one
                ' row with exactly one subitem per item column.
                While Not Namec = ComboBox1.Items.Count
                    ' Names with status 1 get no row.
                    If Not Namestatus(Namec) = 1 Then
                        Dim li As ListViewItem = ListView1.Items.Add(ComboBox1.Items.Item(Namec))
                        While Not Itemc = ComboBox2.Items.Count
                            ' Each branch adds exactly one subitem, including the blank branch.
                            ' This keeps subitem Itemc + 1 lined up with column Itemc + 1.
                            If Not Dates(Namec, Itemc) = "12:00:00 AM" Then
                                ' Date equal to today counts as expired. Orange needs today
                                ' strictly after the expiry date minus WarningMonths. With
                                ' WarningMonths 2 and expiry 15 June: on 20 April it shows orange,
                                ' on 15 April green. With WarningMonths 0 the orange test can
                                ' never pass.
                                If Not (Dates(Namec, Itemc) > Today) Then
                                    ' Datess supplies the text shown in the cell, while Dates
                                    ' supplies the value used to choose the colour.
                                    li.SubItems.Add(Datess(Namec, Itemc))
                                    ' A subitem's ForeColor only takes effect when
                                    ' UseItemStyleForSubItems is False. Otherwise the ListView
                                    ' paints every subitem in the item's own style.
                                    li.UseItemStyleForSubItems = False
                                    ' Subitem 0 is the name, so item Itemc is at index Itemc + 1.
                                    li.SubItems(Itemc + 1).ForeColor = Color.Red
                                Else
                                    If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And (Today < Dates(Namec, Itemc)) Then
                                        li.SubItems.Add(Datess(Namec, Itemc))
                                        li.UseItemStyleForSubItems = False
                                        li.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    Else
                                        li.SubItems.Add(Datess(Namec, Itemc))
                                        li.UseItemStyleForSubItems = False
                                        li.SubItems(Itemc + 1).ForeColor = Color.Green
                                    End If
                                End If
                            Else
                                ' The blank subitem is still added, so later cells of this row
                                ' stay under the right headers.
                                li.SubItems.Add("")
                            End If

                            Itemc = Itemc + 1
                        End While
                        ' Itemc goes back to 0 for each shown row. A skipped row leaves it
                        ' untouched, and it is already 0 in that case.
                        Itemc = 0
                        Namec = Namec + 1
                    Else
                        ' Hidden names still advance Namec but add no ListView item. ListView row
                        ' numbers therefore do not always equal ComboBox1 indices.
                        Namec = Namec + 1
                    End If
                End While
                Namec = 0
                ' The general resize comes first. Hidden columns are then set to width 0
                ' afterwards, because a later general resize would widen them again.
                ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
                ' Itemc is 0 on entry, either from the last row's reset or, if no row was shown,
                ' from the reset after the clearing loop.
                While Not Itemc = ComboBox2.Items.Count
                    If Itemstatus(Itemc) = 1 Then
                        ' The offset of 1 skips the name column, so item Itemc sits at column
                        ' Itemc + 1.
                        ListView1.Columns(Itemc + 1).Width = 0
                    Else
                        ListView1.AutoResizeColumn(Itemc + 1, System.Windows.Forms.ColumnHeaderAutoResizeStyle.HeaderSize)
                    End If

                    Itemc = Itemc + 1
                End While
                Itemc = 0
                ' The insert buttons are hidden after every successful insert, so a new selection
                ' is needed before the next insert or delete.
                Button3.Visible = False
                Button6.Visible = False
                Button14.Visible = False
                Button19.Visible = False

                Button1.Visible = False
                Label3.Visible = False
                DateTimePicker1.Visible = False
                ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
                ' Opens the list so the user picks a name next.
                ComboBox1.DroppedDown = True
                ComboBox1.Text = "Choose name"
                ' LeftList is rebuilt after every insert so its indices match ComboBox1, with " -
                ' " removed from each name.
                FirstComboSelection = ComboBox1.Items.Count
                Dim i As Integer = 0
                While Not i = FirstComboSelection
                    LeftList(i) = ComboBox1.Items(i)
                    ' Every occurrence of the exact text " - " is removed, so "Crew - 2" becomes
                    ' "Crew2". A hyphen without the surrounding spaces is kept.
                    If LeftList(i).Contains(" - ") Then
                        LeftList(i) = LeftList(i).Replace(" - ", "")
                    End If
                    i = i + 1
                End While
                i = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts a new item column at the form-level index Insertitem. It asks for the item text, the
    ''' validity unit, the validity count and the date format, then shifts each name's per-cell
    ''' arrays and the per-item arrays one column right from that index. After that it stores the
    ''' new item's settings, rebuilds ListView1 and refreshes RightList.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The cap applies to item columns. At 1000 no prompt is shown and nothing changes.
        If ComboBox2.Items.Count = 1000 Then
            MsgBox("The maximum number of items has been added", MsgBoxStyle.Exclamation, "Maximum Number Reached")
        Else

            ' The insert index is copied before the prompts. It is the stop value for the
            ' right-shifts.
            Dim Selected As Integer = Insertitem
            Dim Itemname As String = InputBox("Enter item", "Item Entry")
            Dim Valuetype As String
            If Itemname = "" Then
                Button4.Visible = False
                Button7.Visible = False
                Button15.Visible = False
                Button20.Visible = False
            Else
                Dim buttonpressed As String
                ' The MsgBoxResult is stored in a String, and the comparisons below convert it
                ' back. Yes selects months and No selects days.
                buttonpressed = MsgBox("Enter validity in months?", MsgBoxStyle.YesNoCancel, "Validity Interval Type")
                If buttonpressed = MsgBoxResult.Cancel Then Exit Sub
                If buttonpressed = MsgBoxResult.Yes Then Valuetype = "months" Else Valuetype = "days"
                ' Val turns non-numeric text into 0, which is rejected on the next line.
                Dim Item As Integer = Val(InputBox("For how many " & Valuetype & " is this item valid?", "Validity"))
                If Item = 0 Then Exit Sub
                Dim buttonpressed2 As String
                buttonpressed2 = MsgBox("View full date?", MsgBoxStyle.YesNoCancel, "Date Format To Use")
                If buttonpressed2 = MsgBoxResult.Cancel Then Exit Sub
                ' The item is inserted only after all three prompts have passed. Cancel, or a
                ' validity of 0 or non-numeric, leaves every array unchanged.
                ComboBox2.Items.Insert(Insertitem, Itemname)
                ' buttonpressed is reused. It is tested against Yes before being overwritten with
                ' the unit word "month" or "day", which is then stored in Interval.
                If buttonpressed = MsgBoxResult.Yes Then buttonpressed = "month" Else buttonpressed = "day"
                Dim Itemcount As Integer = ComboBox2.Items.Count
                ' Namec is still 0 here only because every earlier loop reset it. A loop that
                ' leaves it non-zero makes this shift skip the first names.
                While Not Namec = ComboBox1.Items.Count

                    ' The copies run from the right so no cell is overwritten before it is read.
                    ' For example, 4 items with an insert at 1 give Count 5, so the copies are
                    ' 4←3, 3←2 and 2←1 for each name.
                    While Not Itemcount = Selected
                        Dates(Namec, Itemcount) = Dates(Namec, Itemcount - 1)
                        Datedone(Namec, Itemcount) = Datedone(Namec, Itemcount - 1)
                        Expired(Namec, Itemcount) = Expired(Namec, Itemcount - 1)
                        Trainer(Namec, Itemcount) = Trainer(Namec, Itemcount - 1)
                        SchDate(Namec, Itemcount) = SchDate(Namec, Itemcount - 1)
                        Datess(Namec, Itemcount) = Datess(Namec, Itemcount - 1)
                        DateScehduledxx(Namec, Itemcount) = DateScehduledxx(Namec, Itemcount - 1)
                        Sheddetailsx(Namec, Itemcount) = Sheddetailsx(Namec, Itemcount - 1)


                        Itemcount = Itemcount - 1
                    End While
                    Namec = Namec + 1
                    Itemcount = ComboBox2.Items.Count
                End While
                ' Itemcount equals Count here, either from the reset after the last name or, with
                ' no names, from its first assignment. The per-item arrays therefore shift from
                ' the last column down to Selected.
                While Not Itemcount = Selected
                    Check(Itemcount) = Check(Itemcount - 1)
                    Validity(Itemcount) = Validity(Itemcount - 1)
                    Formatdate(Itemcount) = Formatdate(Itemcount - 1)
                    Interval(Itemcount) = Interval(Itemcount - 1)
                    Itemstatus(Itemcount) = Itemstatus(Itemcount - 1)
                    Itemcount = Itemcount - 1
                End While
                ' Writes the new item's settings at Insertitem only after the shift has moved
                ' later entries up by one, so the displaced item keeps its own.
                Validity(Insertitem) = Item
                Interval(Insertitem) = buttonpressed
                ' Formatdate stores "Yes" or "No" depending on the answer to the full-date
                ' question.
                If buttonpressed2 = MsgBoxResult.Yes Then Formatdate(Insertitem) = "Yes" Else Formatdate(Insertitem) = "No"
                Namec = 0
                While Not Namec = ComboBox1.Items.Count
                    ' Every name gets a cleared cell at the new column, overwriting the copy the
                    ' shift left there.
                    ClearCell(Namec, Insertitem)
                    Namec = Namec + 1
                End While
                Namec = 0
                ' Status 0 keeps the new column visible, since only status 1 sets a column's width
                ' to 0. Check holds the entered item text.
                Itemstatus(Insertitem) = 0
                Check(Insertitem) = Itemname
                Itemcount = 0
                Selected = 0


                ListView1.Items.Clear()
                ListView1.Items.Clear()
                ListView1.View = View.Details
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Name")

                While Not List = ComboBox2.Items.Count
                    ListView1.View = View.Details
                    ListView1.Columns.Add(ComboBox2.Items.Item(List))
                    List = List + 1
                End While
                List = 0

                ' Namec is 0 here from the reset after the clearing loop, so the rebuild starts
                ' with the first name.
                While Not Namec = ComboBox1.Items.Count
                    If Not Namestatus(Namec) = 1 Then
                        Dim li As ListViewItem = ListView1.Items.Add(ComboBox1.Items.Item(Namec))
                        While Not Itemc = ComboBox2.Items.Count
                            If Not Dates(Namec, Itemc) = "12:00:00 AM" Then
                                ' The colour rules are the same as in the name insert. This
                                ' rebuild appears in each of the three handlers, so any change to
                                ' it must be made in all of them.
                                If Not (Dates(Namec, Itemc) > Today) Then
                                    li.SubItems.Add(Datess(Namec, Itemc))
                                    li.UseItemStyleForSubItems = False
                                    li.SubItems(Itemc + 1).ForeColor = Color.Red
                                Else
                                    If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And (Today < Dates(Namec, Itemc)) Then
                                        li.SubItems.Add(Datess(Namec, Itemc))
                                        li.UseItemStyleForSubItems = False
                                        li.SubItems(Itemc + 1).ForeColor = Color.Orange
                                    Else
                                        li.SubItems.Add(Datess(Namec, Itemc))
                                        li.UseItemStyleForSubItems = False
                                        li.SubItems(Itemc + 1).ForeColor = Color.Green
                                    End If
                                End If
                            Else
                                li.SubItems.Add("")
                            End If

                            Itemc = Itemc + 1
                        End While
                        Itemc = 0
                        Namec = Namec + 1
                    Else
                        Namec = Namec + 1
                    End If
                End While
                Namec = 0
                ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
                ' Columns whose Itemstatus is 1 get width 0 and stay in the list. This keeps every
                ' later column at its item index plus 1.
                While Not Itemc = ComboBox2.Items.Count
                    If Itemstatus(Itemc) = 1 Then
                        ListView1.Columns(Itemc + 1).Width = 0
                    Else
                        ListView1.AutoResizeColumn(Itemc + 1, System.Windows.Forms.ColumnHeaderAutoResizeStyle.HeaderSize)
                    End If

                    Itemc = Itemc + 1
                End While
                Itemc = 0
                Button4.Visible = False
                Button7.Visible = False
                Button15.Visible = False
                Button20.Visible = False

                Button1.Visible = False
                Label3.Visible = False
                DateTimePicker1.Visible = False
                ' The item list is opened so the user picks an item next.
                ComboBox2.DroppedDown = True
                ComboBox2.Text = "Choose item"
                ' RightList is rebuilt so its indices match ComboBox2, with " - " removed from
                ' each item.
                SecondComboSelection = ComboBox2.Items.Count
                Dim i As Integer = 0
                While Not i = SecondComboSelection
                    RightList(i) = ComboBox2.Items(i)
                    If RightList(i).Contains(" - ") Then
                        RightList(i) = RightList(i).Replace(" - ", "")
                    End If
                    i = i + 1
                End While
                i = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the item column at the form-level index Removeitem after a Yes/No confirmation. It
    ''' moves each name's per-cell arrays and the per-item arrays one column left, rebuilds
    ''' ListView1, hides the item buttons and refreshes RightList. Answering No only hides the
    ''' buttons.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Dim buttonpressed As String
        buttonpressed = MsgBox("Are you sure you want to delete " & ComboBox2.SelectedItem & " ?", MsgBoxStyle.YesNo, "Delete Name")
        Dim Itemcount As Integer
        If buttonpressed = MsgBoxResult.Yes Then
            ' RemoveAt throws if Removeitem is out of range. It runs before any array shift, so
            ' the arrays stay as they were.
            ComboBox2.Items.RemoveAt(Removeitem)
            ' Itemcount keeps the original delete index. Removeitem is advanced as a cursor inside
            ' the loop and has to be restored for each name.
            Itemcount = Removeitem
            ' Namec is still 0 here only because every earlier loop reset it. The shift would skip
            ' rows otherwise.
            While Not Namec = ComboBox1.Items.Count

                ' The item has already been removed, so Count is the new total. Each slot takes
                ' the value of the one after it. The last read is at the old last index.
                While Not Removeitem = ComboBox2.Items.Count
                    ' The copies run from the left. For example, 5 items with column 1 deleted
                    ' give Count 4, so the copies are 1←2, 2←3 and 3←4. Slot 4 keeps its old
                    ' value, and the display loops never read past Count.
                    Dates(Namec, Removeitem) = Dates(Namec, Removeitem + 1)
                    Datedone(Namec, Removeitem) = Datedone(Namec, Removeitem + 1)
                    Expired(Namec, Removeitem) = Expired(Namec, Removeitem + 1)
                    Trainer(Namec, Removeitem) = Trainer(Namec, Removeitem + 1)
                    SchDate(Namec, Removeitem) = SchDate(Namec, Removeitem + 1)
                    Datess(Namec, Removeitem) = Datess(Namec, Removeitem + 1)
                    DateScehduledxx(Namec, Removeitem) = DateScehduledxx(Namec, Removeitem + 1)
                    Sheddetailsx(Namec, Removeitem) = Sheddetailsx(Namec, Removeitem + 1)

                    Removeitem = Removeitem + 1

                End While
                Namec = Namec + 1
                ' Removeitem is used as the column cursor, so it is restored for every name. It is
                ' cleared afterwards.
                Removeitem = Itemcount
            End While
            Namec = 0
            Removeitem = 0

            ' The per-item settings shift left from the saved index with the same bounds as the
            ' per-cell shift.
            While Not Itemcount = ComboBox2.Items.Count

                Check(Itemcount) = Check(Itemcount + 1)
                Formatdate(Itemcount) = Formatdate(Itemcount + 1)
                Validity(Itemcount) = Validity(Itemcount + 1)
                Interval(Itemcount) = Interval(Itemcount + 1)
                Itemstatus(Itemcount) = Itemstatus(Itemcount + 1)
                Itemcount = Itemcount + 1
            End While
            Itemcount = 0
            ListView1.Items.Clear()
            ListView1.View = View.Details
            ListView1.Columns.Clear()
            ListView1.Columns.Add("Name")

            While Not List = ComboBox2.Items.Count
                ListView1.View = View.Details
                ListView1.Columns.Add(ComboBox2.Items.Item(List))
                List = List + 1
            End While
            List = 0

            ' Namec is 0 from the reset after the shift, so every name is checked for a row.
            While Not Namec = ComboBox1.Items.Count
                If Not Namestatus(Namec) = 1 Then
                    Dim li As ListViewItem = ListView1.Items.Add(ComboBox1.Items.Item(Namec))
                    While Not Itemc = ComboBox2.Items.Count
                        If Not Dates(Namec, Itemc) = "12:00:00 AM" Then
                            If Not (Dates(Namec, Itemc) > Today) Then
                                li.SubItems.Add(Datess(Namec, Itemc))
                                li.UseItemStyleForSubItems = False
                                li.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And (Today < Dates(Namec, Itemc)) Then
                                    li.SubItems.Add(Datess(Namec, Itemc))
                                    li.UseItemStyleForSubItems = False
                                    li.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    li.SubItems.Add(Datess(Namec, Itemc))
                                    li.UseItemStyleForSubItems = False
                                    li.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        Else
                            li.SubItems.Add("")
                        End If

                        Itemc = Itemc + 1
                    End While
                    Itemc = 0
                    Namec = Namec + 1
                Else
                    Namec = Namec + 1
                End If
            End While
            Namec = 0
            ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            ' Itemc is 0 here, so every remaining item column is either hidden or resized to its
            ' header.
            While Not Itemc = ComboBox2.Items.Count
                If Itemstatus(Itemc) = 1 Then
                    ListView1.Columns(Itemc + 1).Width = 0
                Else
                    ListView1.AutoResizeColumn(Itemc + 1, System.Windows.Forms.ColumnHeaderAutoResizeStyle.HeaderSize)
                End If

                Itemc = Itemc + 1
            End While
            Itemc = 0
            Button4.Visible = False
            Button7.Visible = False
            Button15.Visible = False
            Button20.Visible = False
            ComboBox2.DroppedDown = True
            ComboBox2.Text = "Choose item"

            Button1.Visible = False
            ' Unlike the insert handlers, the delete also hides Button16.
            Button16.Visible = False
            Label3.Visible = False
            DateTimePicker1.Visible = False
            ' RightList is rebuilt because every item after the deleted one has moved down one
            ' index.
            SecondComboSelection = ComboBox2.Items.Count
            Dim i As Integer = 0
            While Not i = SecondComboSelection
                RightList(i) = ComboBox2.Items(i)
                If RightList(i).Contains(" - ") Then
                    RightList(i) = RightList(i).Replace(" - ", "")
                End If
                i = i + 1
            End While
            i = 0
        Else
            Button4.Visible = False
            Button7.Visible = False
            Button15.Visible = False
            Button20.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this declaration does not attach it to a button. The Button11
    ''' click is handled by Button11_Click_1.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub FileToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem1.Click

    End Sub

    ''' <summary>
    ''' Switches back from ListView2 to the main grid and empties ListView2.
    ''' </summary>
    Private Sub Button11_Click_1(sender As Object, e As EventArgs) Handles Button11.Click
        ListView1.Visible = True
        Button11.Visible = False
        ListView2.Visible = False
        ListView2.Items.Clear()
        ' Button9 is shown again and TextBox3 hidden, which returns the controls to the main grid
        ' layout.
        Button9.Visible = True
        TextBox3.Visible = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' For each name and each item whose cell holds a date, this writes one record to file number
    ''' 1. It has no Handles clause, so this declaration does not connect it to a button.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs)
        Namec = 0
        Itemc = 0
        ' Both counters are reset at the start rather than relying on earlier handlers, so the
        ' scan always covers every name and item.
        While Not Namec = ComboBox1.Items.Count
            While Not Itemc = ComboBox2.Items.Count
                If Not Dates(Namec, Itemc) = "12:00:00 AM" Then
                    ' File number 1 must already be open for output. Each cell with a date writes
                    ' six comma-separated fields, with strings quoted. Empty cells write nothing.
                    Write(1, Datesss(Namec, Itemc))
                    Write(1, Trainer(Namec, Itemc))
                    Write(1, SchDate(Namec, Itemc))
                    ' Candidate and Check give the name text and item text for the cell, so each
                    ' record identifies its row and column without indices.
                    Write(1, Candidate(Namec))
                    Write(1, Check(Itemc))
                    Write(1, Expired(Namec, Itemc))
                End If
                Itemc = Itemc + 1
            End While
            Itemc = 0
            Namec = Namec + 1
        End While

        ' Namec is returned to 0 because the shift and rebuild loops in the other handlers start
        ' from it without resetting it.
        Namec = 0

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs)

    End Sub

End Class
