Imports System.Drawing.Printing ' allows the program to use the printing functions
Imports System.Net.Mail
Imports System.Security
Imports System.Security.AccessControl
Imports System.Data.OleDb
Imports System.Timers
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    
    ''' <summary>
    ''' Resets the form to the full due-date grid: one row per active name, one column per item,
    ''' coloured overdue, due soon or current.
    ''' </summary>
    Private Sub Button35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button35.Click
        SaveToolStripMenuItem.Enabled = True
        Label3.Visible = False
        Label5.Visible = False
        DateTimePicker1.Visible = False
        Button1.Visible = False
        ListView3.Visible = False
        Button35.Visible = False
        Button29.Visible = False
        Button39.Visible = False
        Button27.Visible = False
        DateTimePicker2.Visible = False
        Done = 0
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
        ReviewNameDueDatesByItemToolStripMenuItem.Enabled = False

        PrintLicenseCopyToolStripMenuItem.Enabled = False
        PrintLicenseCopyToolStripMenuItem.Text = "Review Item Due Dates For Name"
        ReviewNameDueDatesByItemToolStripMenuItem.Text = "Review Due Dates For Item By Name"
        ' clear all items from listeatview1
        ListView1.Items.Clear()

        ListView1.View = View.Details ' Allows three colums to be displayed

        ' clear any previous columns from listview1
        ListView1.Columns.Clear()


        ' Add column header
        ListView1.Columns.Add("Name") ' Column for Shooter Name

        ' copy comab names into listview as column headers
        While List <> ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))


            List = List + 1
        End While
        ' Other handlers start these shared counters without setting them, so they must be back at
        ' 0 when each loop ends.
        List = 0
        Namec = 0 ' initialize Namec to zero
        Itemc = 0 ' initialize Itemc to zero
        While Namec <> ComboBox1.Items.Count
            ' This loop enters each name one at a time
            If Namestatus(Namec) <> 1 Then


                Dim lvt As ListViewItem 'declare the itemholder for ListView1
                lvt = ListView1.Items.Add(ComboBox1.Items.Item(Namec)) ' create new entry for each name in first column

                While Itemc <> ComboBox2.Items.Count
                    ' This loop enters each Item
                    If Dates(Namec, Itemc) = CDate("12:00:00 AM") Then

                        ' One subitem is added for every item, blank or not, so item Itemc always
                        ' sits at subitem Itemc + 1 (subitem 0 is the name).
                        lvt.SubItems.Add("")

                    Else

                        ' A due date of today or earlier is overdue and shown red, whatever
                        ' Formatdate says.
                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                lvt.SubItems.Add(Datess(Namec, Itemc))
                                lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                lvt.SubItems(Itemc + 1).ForeColor = Color.Red

                            Else
                                lvt.SubItems.Add(Datess(Namec, Itemc))
                                lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                lvt.SubItems(Itemc + 1).ForeColor = Color.Red

                            End If
                        Else
                            ' Orange marks the WarningMonths before the due date, bounds excluded.
                            ' With WarningMonths = 3 and a due date of 15 June, 1 April is orange,
                            ' while 15 March itself falls through to green.
                            If (Today > Dates(Namec, Itemc).AddMonths(-WarningMonths)) And (Today < Dates(Namec, Itemc)) Then
                                If Formatdate(Itemc) = "Yes" Then

                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Orange

                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then

                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If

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
        ' All columns are sized to their headers first; the loop below then sets hidden items to
        ' width 0. Swapping the order would make hidden columns visible again.
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        While Itemc <> ComboBox2.Items.Count
            If Itemstatus(Itemc) = 1 Then
                ' Items with status 1 are hidden by zero width, not removed, so column Itemc + 1
                ' still lines up with the subitems added above.
                ListView1.Columns(Itemc + 1).Width = 0

            Else


                ListView1.AutoResizeColumn((Itemc + 1), ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        End While
        Itemc = 0

    End Sub
    ''' <summary>
    ''' Lists the stored scheduling details for every name/item pair that has a scheduled date, and
    ''' offers printing only when at least one exists.
    ''' </summary>
    Private Sub ReviewAllCurrentSchedulingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReviewAllCurrentSchedulingToolStripMenuItem.Click
        Dim b As Integer
        ListBox1.ForeColor = Color.Blue
        ListBox1.Items.Clear()

        ListBox1.Items.Add("This is a list of all reminders and items currently scheduled.                              " & CStr(Today))
        ListBox1.Items.Add("")
        

        ListBox1.Visible = True
        Namec = 0
        Itemc = 0
        While Namec <> ComboBox1.Items.Count
            While Itemc <> ComboBox2.Items.Count

                ' create new entry for each name in first column
                If DateScehduledxx(Namec, Itemc) <> CDate("12:00:00 AM") Then

                    ' The stored detail text is rewritten in place, so renamed names and items
                    ' stay substituted for later views as well.
                    Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace("Trainer and scheduling details:", "   ")
                    If Oldname(Namec) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Oldname(Namec)) Then
                        ' Applies a global rename: the old name stored in the details is replaced
                        ' by the current candidate name.
                        Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Oldname(Namec), Candidate(Namec))
                    End If
                    If Olditem(Itemc) <> "" AndAlso Sheddetailsx(Namec, Itemc).Contains(Olditem(Itemc)) Then
                        Sheddetailsx(Namec, Itemc) = Sheddetailsx(Namec, Itemc).Replace(Olditem(Itemc), Check(Itemc))
                    End If
                    ListBox1.Items.Add(Sheddetailsx(Namec, Itemc))
                    b = b + 1
                Else


                End If
                Itemc = Itemc + 1
            End While
            Itemc = 0
            Namec = Namec + 1
        End While
        Namec = 0
        ' will check that b is greater than 0 before allowing printing 
        If b > 0 Then
            ListBox1.Visible = True
            Button34.Visible = True

        Else
            ListBox1.Visible = False
            Button34.Visible = False
            MsgBox("All schueduling is up to date.", , "Scheduling")

        End If
      
    End Sub
    ''' <summary>
    ''' Shows every name's due date for the selected item, coloured the same way as the main grid,
    ''' then optionally prints them.
    ''' </summary>
    Private Sub ReviewNameDueDatesByItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReviewNameDueDatesByItemToolStripMenuItem.Click
        SaveToolStripMenuItem.Enabled = False
        ' find out wwhich item listed
        Itemc = ComboBox2.SelectedIndex
        ListView3.Visible = True
        ListView3.Items.Clear()
        ListView3.Scrollable = True
        ListView3.Columns(0).Text = "Name"
        Namec = 0

        Button35.Visible = True

        ' determines how many names are in combobox1
        Dim x As Integer

        x = ComboBox1.Items.Count
        While Namec <> x
            ' "Yes" items print day/month/year, others month/year only, with no leading zeros. Day
            ' 5, month 3 gives "5/3/" and the year, or "3/" and the year.
            If Formatdate(Itemc) = "Yes" Then
                xxxDate(Namec, Itemc) = CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Day, Dates(Namec, Itemc))) + "/" + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Month, Dates(Namec, Itemc))) + "/" + CStr((Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Year, Dates(Namec, Itemc))))
            Else
                xxxDate(Namec, Itemc) = CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Month, Dates(Namec, Itemc))) + "/" + CStr((Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Year, Dates(Namec, Itemc))))
            End If

            Dim lvt As ListViewItem 'declare the itemholder for ListView1
            lvt = ListView3.Items.Add(ComboBox1.Items.Item(Namec)) ' create new entry for each name in first column
            ' Namec is advanced inside every branch, so each name gets exactly one row in order
            ' and row n matches name n.
            If Dates(Namec, Itemc) = CDate("12:00:00 AM") Then

                lvt.SubItems.Add("")
                xxxDate(Namec, Itemc) = ""
                Namec = Namec + 1
            Else

                If Dates(Namec, Itemc) <= Today Then


                    lvt.SubItems.Add(Datess(Namec, Itemc))
                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                    lvt.SubItems(1).ForeColor = Color.Red
                    Namec = Namec + 1
                Else
                    If (Today > Dates(Namec, Itemc).AddMonths(-WarningMonths)) And (Today < Dates(Namec, Itemc)) Then
                        lvt.SubItems.Add(Datess(Namec, Itemc))
                        lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                        lvt.SubItems(1).ForeColor = Color.Orange
                        Namec = Namec + 1
                    Else
                        lvt.SubItems.Add(Datess(Namec, Itemc))
                        lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                        lvt.SubItems(1).ForeColor = Color.Green
                        Namec = Namec + 1

                    End If

                End If

            End If
            ' Shows how many names have been processed so far.
            TextBox6.Text = (CStr(Namec))
        End While
        Namec = 0
        ListView3.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        Itemc = ComboBox2.SelectedIndex
        ReviewNameDueDatesByItemToolStripMenuItem.Enabled = False

        Dim response As String = CStr(MsgBox("Do you want to print a copy?", MsgBoxStyle.YesNo, "Print"))

        If response = vbYes Then ' enter the code to execute 

            Linesprinted = 0
            ' Entry and Entry2 are filled index for index with name and formatted date, one pair
            ' per name, before any printing starts.
            While Linesprinted <> ComboBox1.Items.Count
                Entry(Linesprinted) = ComboBox1.Items(Linesprinted)
                Entry2(Linesprinted) = xxxDate(Linesprinted, Itemc)
                Linesprinted = Linesprinted + 1
            End While

            ' Linesprinted tracks printing progress, so it is reset to start from the first line.
            Linesprinted = 0
            ' Settings go to the dialog and back again, so the printer chosen is kept on
            ' PrintDocument13 for the next print.
            PrintDialog1.PrinterSettings = PrintDocument13.PrinterSettings
            If PrintDialog1.ShowDialog = DialogResult.OK Then 'Open the print dialog
                PrintDocument13.PrinterSettings = PrintDialog1.PrinterSettings
                PrintDocument13.DefaultPageSettings.Landscape = False
                PrintDocument13.Print()
            End If
            Itemc = 0
        Else ' action for "No"

            ' Answering No leaves here, so the menu item and the name box are only reset after the
            ' print path.
            Itemc = 0
            Exit Sub 'Exit the procedure
        End If

        PrintLicenseCopyToolStripMenuItem.Enabled = False
        ComboBox1.Text = "Choose name"

    End Sub
    Private Sub Button36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Rebuilds the due-date grid like Button35 but leaves the other controls alone. It depends on
    ''' Namec, Itemc and List being 0 on entry.
    ''' </summary>
    Private Sub Button36_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button36.Click
        ' clear all items from listeatview1
        ListView1.Items.Clear()
       
        ListView1.View = View.Details ' Allows three colums to be displayed
        ' clear any previous columns from listview1
        ListView1.Columns.Clear()
        ' Add column header
        ListView1.Columns.Add("Name") ' Column for Shooter Name

        ' copy comab names into listview as column headers
        While List <> ComboBox2.Items.Count
            ListView1.View = View.Details
            ListView1.Columns.Add(ComboBox2.Items(List))


            List = List + 1
        End While
        List = 0

        While Namec <> ComboBox1.Items.Count

            If Namestatus(Namec) <> 1 Then

                Dim lvt As ListViewItem 'declare the itemholder for ListView1
                lvt = ListView1.Items.Add(ComboBox1.Items.Item(Namec)) ' create new entry for each name in first column
                While Itemc <> ComboBox2.Items.Count
                    ' This loop enters each Item
                    If Dates(Namec, Itemc) = CDate("12:00:00 AM") Then

                        lvt.SubItems.Add("")

                    Else

                        If Dates(Namec, Itemc) <= Today Then
                            If Formatdate(Itemc) = "Yes" Then
                                lvt.SubItems.Add(Datess(Namec, Itemc))
                                lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                lvt.SubItems(Itemc + 1).ForeColor = Color.Red

                            Else
                                lvt.SubItems.Add(Datess(Namec, Itemc))
                                lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                lvt.SubItems(Itemc + 1).ForeColor = Color.Red

                            End If
                       
                        Else
                            If (Today > Dates(Namec, Itemc).AddMonths(-WarningMonths)) And (Today < Dates(Namec, Itemc)) Then
                                If Formatdate(Itemc) = "Yes" Then

                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Orange

                                End If
                            Else
                                If Formatdate(Itemc) = "Yes" Then

                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Green
                                Else
                                    lvt.SubItems.Add(Datess(Namec, Itemc))
                                    lvt.UseItemStyleForSubItems = False 'Set use the style on formatting
                                    lvt.SubItems(Itemc + 1).ForeColor = Color.Green
                                End If
                            End If
                        End If

                    End If

                    Itemc = Itemc + 1
                End While
                Itemc = 0


                Namec = Namec + 1
            Else
                Namec = Namec + 1
            End If

        End While

        ' Counters are reset so the next handler finds them at 0.
        Namec = 0
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
        While Itemc <> ComboBox2.Items.Count
            If Itemstatus(Itemc) = 1 Then
                ListView1.Columns(Itemc + 1).Width = 0
            Else


                ListView1.AutoResizeColumn((Itemc + 1), ColumnHeaderAutoResizeStyle.HeaderSize)
            End If
            Itemc = Itemc + 1
        End While
        Itemc = 0
    End Sub
    ''' <summary>
    ''' Asks for a number of criteria and then each one, and lists the starred entries that contain
    ''' any of them.
    ''' </summary>
    Private Sub Button37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button37.Click
        Dim x As Integer

        Dim strSearch(1000) As String
        Dim p As Integer ' indicate number of criteria items
        Dim stringArray(0 To 5) As String ' used in search critera
        ' Val gives 0 for empty or non-numeric input, so cancelling or typing text ends the search
        ' here, as does a count outside the five criteria searched.
        p = Val(InputBox("How many criteria items do you want to search?", "Criteia Items", ""))


        If p < 1 Or p > 5 Then
            Exit Sub
        End If
        x = 0

        stringArray(0) = ""
        stringArray(1) = ""
        stringArray(2) = ""
        stringArray(3) = ""
        stringArray(4) = ""


        ' place each search criterial varable into a stringarray to be called in AND results code
        While x <> p
            ' An empty answer for any criterion abandons the whole search.
            stringArray(x) = InputBox("What would you like to search for?", "Search First Criteria", "")
            If stringArray(x) = "" Then
                Exit Sub
            End If
            x = x + 1
        End While
        x = 1 ' initialize loop variable
        ansp = stringArray(0) ' put string varaible into an strung varible used in lateron code

        ansp1 = stringArray(1) ' put string varaible into an strung varible used in lateron code

        ansp2 = stringArray(2) ' put string varaible into an strung varible used in lateron code

        ansp3 = stringArray(3) ' put string varaible into an strung varible used in lateron code

        ansp4 = stringArray(4)  ' put string varaible into an strung varible used in lateron code

        If p = 4 Then
            ansp4 = ansp3
        End If
        If p = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2

        End If
        If p = 2 Then
            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If
        If p = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If
     
        Button25.Visible = False

       
        ' initialize variables
        x = 0
        

        ' this insures that only the relevant information is searched

        ' will combine ansp & ansp1; also, depending on what and is selected,
        ' will handle sequencing
        If p = 5 Then
            ' Joins the criteria actually entered with two spaces between them, for use as the
            ' search description.
            ansallp = ansp + "  " + ansp1 + "  " + ansp2 + "  " + ansp3 + "  " + ansp4
        End If
        If p = 4 Then
            ansallp = ansp + "  " + ansp1 + "  " + ansp2 + "  " + ansp3
        End If
        If p = 3 Then
            ansallp = ansp + "  " + ansp1 + "  " + ansp2
        End If
        If p = 2 Then
            ansallp = ansp + "  " + ansp1
        End If
        If p = 1 Then
            ansallp = ansp
        End If


        Searching = ansallp
        ListBox2.Items.Clear()

        ' The heading shows the DateTimePicker1 to DateTimePicker2 range as day/month/year without
        ' leading zeros, followed by today's date.
        ListBox2.Items.Add("Schedule candidate, item and due date with trainer and details from  " + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Day, Me.DateTimePicker1.Value)) + "/" + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Month, Me.DateTimePicker1.Value)) + "/" + (Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Year, Me.DateTimePicker1.Value)).ToString + " To " + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Day, Me.DateTimePicker2.Value)) + "/" + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Month, Me.DateTimePicker2.Value)) + "/" + CStr(Microsoft.VisualBasic.DateAndTime.DatePart(DateInterval.Year, Me.DateTimePicker2.Value)) + "                     " + CStr(Today))
        ListBox2.Items.Add("")

        ' Walks one Entry per row of ListView2, so Entry must hold at least ListView2.Items.Count
        ' elements.
        While x <> ListView2.Items.Count ' runs loop for each item/name combination
            ' Now search for entry within each item/name combination
            If Entry(x).Contains("*") Then
                strSearch(x) = Entry(x)
                ' One matching criterion is enough to list an entry. Contains compares
                ' case-sensitively, so the search text must match the stored case.
                If Entry(x).Contains(ansp) = True Or Entry(x).Contains(ansp1) = True Or Entry(x).Contains(ansp2) = True Or Entry(x).Contains(ansp3) = True Or Entry(x).Contains(ansp4) = True Then

                    strSearch(x) = strSearch(x).Replace("*", " ")  ' replaces the Astricks with spaces for display
                    ListBox2.Items.Add(strSearch(x))
                End If
            End If


            x = x + 1
        End While
      
        ListBox2.Visible = True

    End Sub
End Class
