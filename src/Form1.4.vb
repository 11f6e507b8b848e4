' Builds the due-date review list in ListView2 from tables of dates held per name and per item. It
' either searches a chosen date range (Button9) or looks a number of days ahead (Button10), and it
' also updates the controls when an item is picked in ComboBox2. Both searches pair the names in
' ComboBox1 with the items in ComboBox2, using the shared fields Namec and Itemc as cursors. The
' loops start from whatever those two fields hold, so they rely on both being 0 on entry, and they
' reset them to 0 on exit. The range search saves each match in parallel arrays, then clears
' ListView2 and rebuilds it from those arrays, colouring rows red for expired, orange inside the
' warning window and green otherwise. The item-selection handler records the chosen index and
' shows the date entry only when a name is also chosen.
Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Runs the range search. Found counts matches and Countya is the next free slot in the
    ''' parallel arrays (Candidatel, Checkl, Datessl, Dateline, Trainerl and the rest), so after the
    ''' scan slots 0 to Countya-1 hold one record for each row shown.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Check the input, that the starting selected date is before the end date
        Dim Found As Integer
        Dim Countya As Integer

        ' Equal dates pass, and only a start strictly after the end is rejected, before any state
        ' changes.
        If DateTimePicker1.Value > DateTimePicker2.Value Then
            MsgBox("Search start date selected is earlier than the search end date.", , "Check Date Selection")
            Exit Sub
        End If
        ' Only Trainerl and Entryx are blanked, in slots 0 to 999; the other parallel arrays are
        ' simply overwritten slot by slot as matches are found.
        While Countya <> 1000
            Trainerl(Countya) = ""
            Entryx(Countya) = ""
            Countya = Countya + 1
        End While
        ' Countya is reused as the match index, so it must be back at 0 before the scan.
        Countya = 0
        Button25.Enabled = True
        Button10.Visible = False
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
        Label3.Visible = True
        Label5.Visible = True
        Button1.Visible = False
        Button22.Visible = False
        Button23.Visible = False
        ' Widening by one day on each side lets the strict > and < tests below include both
        ' selected days: for the 10th to the 12th, Fromdate is the 9th and Todate the 13th, so a
        ' date on the 12th passes and one on the 13th does not.
        Fromdate = DateTimePicker1.Value.Date.AddDays(-1)
        Todate = DateTimePicker2.Value.Date.AddDays(1)
        DateTimePicker1.Visible = True
        DateTimePicker2.Visible = True
        Button29.Visible = False
        Button27.Visible = False
        ListView1.Visible = False
        Button16.Visible = False
        Button9.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Counter = 3
        ListView2.Items.Clear()
        Dim LV As ListViewItem
        Dim Sortarray(1000) As String
        Dim Rowcount As Integer
        Dim Row As Integer
        Button12.Visible = True
        ' Outer loop over name indexes; Namec advances on every path, including the skip for
        ' unavailable names.
        While Namec <> ComboBox1.Items.Count
            'Check if the Namec record has unavailable diary status
            '0=available, 1=unavailable
            If Namestatus(Namec) = 1 Then
                ' Skipping here leaves Itemc at 0, so the next name's item loop still starts from
                ' the first item.
                Namec = Namec + 1
                Continue While
            End If

            ' Inner loop over item indexes for the current name; a skipped item only advances
            ' Itemc.
            While Itemc <> ComboBox2.Items.Count
                'Check if Itemc record has unavailable diary status
                '0=available, 1=unavailable
                If Itemstatus(Itemc) = 1 Then
                    Itemc = Itemc + 1
                    Continue While
                Else
                    'Itemstatus=0 indicates the diary status is available  
                    If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                        ' Dates equal to "12:00:00 AM", the value an unassigned Date holds, were
                        ' excluded just above. Anything due today or earlier is listed as expired
                        ' whatever range was chosen, so the range only limits future items.
                        If Dates(Namec, Itemc) <= Today Then
                            ListView2.Visible = True
                            ' Candidate and Check cache the display names by index, and they are
                            ' copied into Candidatel and Checkl for the rebuild pass.
                            Candidate(Namec) = ComboBox1.Items(Namec)
                            Check(Itemc) = ComboBox2.Items(Itemc)
                            Expired(Namec, Itemc) = " EXPIRED"
                            ' With the "#ERROR 448#" trainer value the row shows only the name and
                            ' a blank second column, but the same record is still saved to the
                            ' arrays, so the rebuild pass can reproduce that row.
                            If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                LV = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                LV.SubItems.Add(Trainer(Namec, Itemc))
                                Found = Found + 1
                                Dateline(Countya) = Dates(Namec, Itemc)
                                Datessl(Countya) = Datess(Namec, Itemc)
                                Candidatel(Countya) = Candidate(Namec)
                                Trainerl(Countya) = Trainer(Namec, Itemc)
                                SchDatel(Countya) = SchDate(Namec, Itemc)
                                Checkl(Countya) = Check(Itemc)
                                Expiredl(Countya) = Expired(Namec, Itemc)
                                Formatdatel(Countya) = Formatdate(Itemc)
                                Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                ' When the item's Formatdate is "No", the stored date text is cut
                                ' to its first 7 characters, so a 10-character date keeps
                                ' characters 1 to 7. The row just added still shows the full text
                                ' until the rebuild.
                                If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                Col(Countya) = "Red"
                                ' Entryx appends the trainer after wide padding, while Entry stops
                                ' after the expired marker; both use the possibly shortened
                                ' Datessl.
                                Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                ' Datesss keeps a copy of each listed date in the two-dimensional
                                ' table, and Countname and Countitem map the row back to its name
                                ' and item indexes.
                                Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                Countname(Countya) = Namec
                                Countitem(Countya) = Itemc
                                Countya = Countya + 1
                            Else
                                LV = ListView2.Items.Add(ComboBox1.Items(Namec))
                                LV.SubItems.Add("")
                                Found = Found + 1
                                Dateline(Countya) = Dates(Namec, Itemc)
                                Datessl(Countya) = Datess(Namec, Itemc)
                                Candidatel(Countya) = Candidate(Namec)
                                Trainerl(Countya) = Trainer(Namec, Itemc)
                                SchDatel(Countya) = SchDate(Namec, Itemc)
                                Checkl(Countya) = Check(Itemc)
                                Expiredl(Countya) = Expired(Namec, Itemc)
                                Formatdatel(Countya) = Formatdate(Itemc)
                                Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                Col(Countya) = "Red"
                                Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                Countname(Countya) = Namec
                                Countitem(Countya) = Itemc
                                Countya = Countya + 1
                            End If
                        Else
                            ' Future dates are kept only when they fall strictly inside the
                            ' widened range.
                            If Dates(Namec, Itemc) > Fromdate And Dates(Namec, Itemc) < Todate Then
                                ' Orange means today falls within WarningMonths months before the
                                ' due date: with WarningMonths 2 and a due date of 15 June, any
                                ' day after 15 April is orange. The Today < date test always holds
                                ' here, because earlier dates took the expired branch.
                                If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                    ListView2.Visible = True
                                    Candidate(Namec) = ComboBox1.Items(Namec)
                                    Check(Itemc) = ComboBox2.Items(Itemc)
                                    Expired(Namec, Itemc) = " "
                                    If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                        LV = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                        LV.SubItems.Add(Trainer(Namec, Itemc))
                                        Found = Found + 1
                                        Dateline(Countya) = Dates(Namec, Itemc)
                                        Datessl(Countya) = Datess(Namec, Itemc)
                                        Candidatel(Countya) = Candidate(Namec)
                                        Trainerl(Countya) = Trainer(Namec, Itemc)
                                        SchDatel(Countya) = SchDate(Namec, Itemc)
                                        Checkl(Countya) = Check(Itemc)
                                        Expiredl(Countya) = Expired(Namec, Itemc)
                                        Formatdatel(Countya) = Formatdate(Itemc)
                                        Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                        If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                        Col(Countya) = "Orange"
                                        Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                        Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                        Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                        Countname(Countya) = Namec
                                        Countitem(Countya) = Itemc
                                        Countya = Countya + 1
                                    Else
                                        LV = ListView2.Items.Add(ComboBox1.Items(Namec))
                                        LV.SubItems.Add("")
                                        Found = Found + 1
                                        Dateline(Countya) = Dates(Namec, Itemc)
                                        Datessl(Countya) = Datess(Namec, Itemc)
                                        Candidatel(Countya) = Candidate(Namec)
                                        Trainerl(Countya) = Trainer(Namec, Itemc)
                                        SchDatel(Countya) = SchDate(Namec, Itemc)
                                        Checkl(Countya) = Check(Itemc)
                                        Expiredl(Countya) = Expired(Namec, Itemc)
                                        Formatdatel(Countya) = Formatdate(Itemc)
                                        Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                        If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                        Col(Countya) = "Orange"
                                        Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                        Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                        Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                        Countname(Countya) = Namec
                                        Countitem(Countya) = Itemc
                                        Countya = Countya + 1
                                    End If
                                Else
                                    ' In range but not yet inside the warning window, so the row
                                    ' is green and Expired is blank.
                                    ListView2.Visible = True
                                    Candidate(Namec) = ComboBox1.Items(Namec)
                                    Check(Itemc) = ComboBox2.Items(Itemc)
                                    Expired(Namec, Itemc) = " "
                                    If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                        Dim LVy = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                        LVy.SubItems.Add(Trainer(Namec, Itemc))
                                        Found = Found + 1
                                        Dateline(Countya) = Dates(Namec, Itemc)
                                        Datessl(Countya) = Datess(Namec, Itemc)
                                        Candidatel(Countya) = Candidate(Namec)
                                        Trainerl(Countya) = Trainer(Namec, Itemc)
                                        SchDatel(Countya) = SchDate(Namec, Itemc)
                                        Checkl(Countya) = Check(Itemc)
                                        Expiredl(Countya) = Expired(Namec, Itemc)
                                        Formatdatel(Countya) = Formatdate(Itemc)
                                        Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                        If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                        Col(Countya) = "Green"
                                        Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                        Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                        Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                        Countname(Countya) = Namec
                                        Countitem(Countya) = Itemc
                                        Countya = Countya + 1
                                    Else
                                        LV = ListView2.Items.Add(ComboBox1.Items(Namec))
                                        LV.SubItems.Add("")
                                        Found = Found + 1
                                        Dateline(Countya) = Dates(Namec, Itemc)
                                        Datessl(Countya) = Datess(Namec, Itemc)
                                        Candidatel(Countya) = Candidate(Namec)
                                        Trainerl(Countya) = Trainer(Namec, Itemc)
                                        SchDatel(Countya) = SchDate(Namec, Itemc)
                                        Checkl(Countya) = Check(Itemc)
                                        Expiredl(Countya) = Expired(Namec, Itemc)
                                        Formatdatel(Countya) = Formatdate(Itemc)
                                        Datescheduledp(Countya) = DateScehduledxx(Namec, Itemc)
                                        If Formatdatel(Countya) = "No" Then Datessl(Countya) = Mid(Datessl(Countya), 1, 7)
                                        Col(Countya) = "Green"
                                        Entryx(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya) & "            " & Trainerl(Countya)
                                        Entry(Countya) = Candidatel(Countya) & "  " & Checkl(Countya) & "  " & Datessl(Countya) & "  " & Expiredl(Countya)
                                        Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                        Countname(Countya) = Namec
                                        Countitem(Countya) = Itemc
                                        Countya = Countya + 1
                                    End If
                                End If
                            End If
                        End If
                        ' Advance past a handled item; this Continue While and the one below
                        ' return to the item loop test.
                        Itemc = Itemc + 1
                        Continue While
                    End If
                    Itemc = Itemc + 1
                    Continue While
                End If
            End While
            ' Itemc is reset before the next name so its item loop starts at 0; this also leaves
            ' Itemc at 0 for the rebuild pass.
            Itemc = 0
            Namec = Namec + 1
            Continue While
        End While
        ' Namec is reset so the next search starts from the first name.
        Namec = 0
        ' Each match added exactly one item, so this count equals Found and the number of filled
        ' array slots.
        Rowcount = ListView2.Items.Count
        Row = 0
        ' The scan's rows are discarded and rebuilt from the arrays so each row and subitem can be
        ' coloured.
        ListView2.Items.Clear()
        While Row <> Rowcount
            ' Sortarray holds the date text with every "*" and "> " removed, and the rebuilt rows
            ' show that cleaned text; Datessl itself is unchanged.
            Sortarray(Row) = Datessl(Row)
            If Datessl(Row).Contains("*") Then Sortarray(Row) = Replace(Datessl(Row), "*", "")
            If Datessl(Row).Contains("> ") Then Sortarray(Row) = Replace(Sortarray(Row), "> ", "")
            ' The colour is worked out again from Dateline with the same tests as the scan, not
            ' read from Col.
            If Dateline(Row) <= Today Then
                If Trainerl(Row) <> "#ERROR 448#" Then
                    Dim LVx = ListView2.Items.Add(Candidatel(Row) & "  " & Checkl(Row) & "  " & Sortarray(Row) & "  " & Expiredl(Row))
                    ' Each stored row passed one of these same tests during the scan, so each pass
                    ' here adds one item and Items(Row) is the item just added. Both lists must
                    ' keep the same tests for that index to stay in step.
                    ListView2.Items(Row).ForeColor = Color.Red
                    LVx.SubItems.Add(Trainerl(Row))
                    LVx.UseItemStyleForSubItems = False
                    ' Itemc is 0 after the scan, so this is subitem 1, the trainer column. With
                    ' UseItemStyleForSubItems off, the first column is red while the trainer stays
                    ' black.
                    LVx.SubItems(Itemc + 1).ForeColor = Color.Black
                Else
                    Dim LVx As ListViewItem = ListView2.Items.Add(Candidatel(Row))
                    ListView2.Items(Row).ForeColor = Color.Red
                    LVx.SubItems.Add("")
                    LVx.UseItemStyleForSubItems = False
                    LVx.SubItems(Itemc + 1).ForeColor = Color.Black
                End If
            Else
                ' Future rows need the same widened range test as the scan, so each stored row
                ' adds one item here.
                If Dateline(Row) > Fromdate And Dateline(Row) < Todate Then
                    If Today > Dateline(Row).AddMonths(-WarningMonths) And Today < Dateline(Row) Then
                        If Trainerl(Row) <> "#ERROR 448#" Then
                            Dim LVy = ListView2.Items.Add(Candidatel(Row) & "  " & Checkl(Row) & "  " & Sortarray(Row) & "  " & Expiredl(Row))
                            ListView2.Items(Row).ForeColor = Color.Orange
                            LVy.SubItems.Add(Trainerl(Row))
                            LVy.UseItemStyleForSubItems = False
                            LVy.SubItems(Itemc + 1).ForeColor = Color.Black
                        Else
                            Dim LVy As ListViewItem = ListView2.Items.Add(Candidatel(Row))
                            ListView2.Items(Row).ForeColor = Color.Orange
                            LVy.SubItems.Add("")
                            LVy.UseItemStyleForSubItems = False
                            LVy.SubItems(Itemc + 1).ForeColor = Color.Black
                        End If
                    Else
                        ' Green rows leave UseItemStyleForSubItems on, so the trainer column turns
                        ' green too, unlike red and orange rows.
                        If Trainerl(Row) <> "#ERROR 448#" Then
                            Dim LVy = ListView2.Items.Add(Candidatel(Row) & "  " & Checkl(Row) & "  " & Sortarray(Row) & "  " & Expiredl(Row))
                            ListView2.Items(Row).ForeColor = Color.Green
                            LVy.SubItems.Add(Trainerl(Row))
                        Else
                            Dim LVy As ListViewItem = ListView2.Items.Add(Candidatel(Row))
                            ListView2.Items(Row).ForeColor = Color.Green
                            LVy.SubItems.Add("")
                        End If
                    End If
                End If
            End If
            Row = Row + 1
        End While
        ' With no match, the date search controls and ListView1 are shown again.
        If Found = 0 Then
            ListView2.Visible = False
            ListView1.Visible = True
            Button9.Visible = True
            MsgBox("There are no items due within this time period.", , "No Items Due")
        End If
        ' Searchlist is set to "Future" whether or not anything was found.
        Searchlist = "Future"
        ' Once results are shown, the date pickers, their labels and the search button are hidden.
        If Found <> 0 Then
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
            Label3.Visible = False
            Label5.Visible = False
            Button9.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Lists expired items plus items due in the next N days, with N read from an input box. Unlike
    ''' the range search, it does not skip names or items marked unavailable, it appends SchDate to
    ''' the trainer column, and it adds rows once with no colouring pass.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim datex As String
        ' Val turns blank or non-numeric input into 0, which exits with nothing changed: "abc"
        ' gives 0, while "14" gives a 14-day window.
        datex = Val(InputBox("Within how many days?", "Day Range"))
        If datex = 0 Then Exit Sub
        ListView1.Visible = False
        SchDays = datex
        Button9.Visible = False
        Button11.Visible = True
        Dim Found As Integer
        Dim Countya As Integer = 0
        Dim datessz As Date
        'Filter date
        datessz = Today
        ' The window end is exclusive: with 7 days, an item at midnight seven days from today
        ' fails the < test below, while one six days away passes.
        datessz = datessz.AddDays(datex)
        ListView2.Items.Clear()
        While Namec <> ComboBox1.Items.Count
            While Itemc <> ComboBox2.Items.Count
                If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                    ' As in the range search, an item dated today counts as expired.
                    If Dates(Namec, Itemc) <= Today Then
                        ListView2.Visible = True
                        Candidate(Namec) = ComboBox1.Items(Namec)
                        Check(Itemc) = ComboBox2.Items(Itemc)
                        Expired(Namec, Itemc) = " EXPIRED"
                        If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                            Dim LV = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                            LV.SubItems.Add(Trainer(Namec, Itemc) + "  " + SchDate(Namec, Itemc))
                            Found = Found + 1
                        Else
                            Dim LV As ListViewItem = ListView2.Items.Add(ComboBox1.Items(Namec))
                            LV.SubItems.Add("")
                            Found = Found + 1
                        End If
                        ' Countya fills only Countname and Countitem here; the other arrays used
                        ' by the range search are left as they were.
                        Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                        Countname(Countya) = Namec
                        Countitem(Countya) = Itemc
                        Countya = Countya + 1
                    Else
                        ' Strictly after today, since today and earlier went to the expired
                        ' branch.
                        If Dates(Namec, Itemc) > Today And Dates(Namec, Itemc) < datessz Then
                            ListView2.Visible = True
                            Candidate(Namec) = ComboBox1.Items(Namec)
                            Check(Itemc) = ComboBox2.Items(Itemc)
                            Expired(Namec, Itemc) = " "
                            If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                Dim LV = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                LV.SubItems.Add(Trainer(Namec, Itemc) + "  " + SchDate(Namec, Itemc))
                                Found = Found + 1
                            Else
                                Dim LV As ListViewItem = ListView2.Items.Add(ComboBox1.Items(Namec))
                                LV.SubItems.Add("")
                                Found = Found + 1
                            End If
                            Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                            Countname(Countya) = Namec
                            Countitem(Countya) = Itemc
                            Countya = Countya + 1
                        End If
                    End If
                End If
                Itemc = Itemc + 1
            End While
            ' Both cursors go back to 0 so the next search starts at the first name and item.
            Itemc = 0
            Namec = Namec + 1
        End While
        Namec = 0
        Namec = 0
        ' No match hides Button11 and restores ListView1 and the search button.
        If Found = 0 Then
            ListView2.Visible = False
            Button11.Visible = False
            MsgBox("There are no items due within this time period.", , "No Items Due")
            ListView1.Visible = True
            Button9.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reacts to choosing an item by storing the selection and showing the date entry controls;
    ''' which of them appear depends on whether a name is also chosen.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        ' All of this runs only while Roster is 0 and an item is selected. Otherwise changing the
        ' item selection does nothing here (Mono raises it with index -1 when RemoveAt takes the
        ' selected item).
        If Roster = 0 And ComboBox2.SelectedIndex <> -1 Then
            ' Under Mono a placeholder text keeps the old entry selected; choosing it again keeps the placeholder.
            ComboBox2.Text = ComboBox2.SelectedItem
            ' Removeitem, Insertitem and, at the end, CB2 all take the same index, so each holds
            ' the position of the item just chosen.
            Removeitem = ComboBox2.SelectedIndex
            Insertitem = ComboBox2.SelectedIndex
            ComboBox2.DroppedDown = False
            ' Button1 is shown here, then hidden again below unless a name is also chosen, so it
            ' ends visible only when both are selected.
            Button1.Visible = True
            Button15.Enabled = True
            Button4.Enabled = True
            Button7.Enabled = True
            ' A name counts as chosen only when its index is valid and the text is not the "Choose
            ' name" placeholder.
            If ComboBox1.Text <> "Choose name" And ComboBox1.SelectedIndex <> -1 Then
                Label3.Visible = True
                DateTimePicker1.Visible = True
                ' The date entry starts at today for each new item choice.
                DateTimePicker1.Value = Today
                Button1.Visible = True
                ' Button16 is offered only while Done is 0.
                If Done = 0 Then
                    Button16.Enabled = True
                    Button16.Visible = True
                End If
            Else
                ' With no name chosen, the date picker is shown only when Button29 is visible;
                ' either way it is reset to today, and Button16 is disabled.
                If Button29.Visible = True Then
                    Label3.Visible = True
                    DateTimePicker1.Visible = True
                    DateTimePicker1.Value = Today
                Else

                End If
                DateTimePicker1.Value = Today
                Button16.Enabled = False
                Button1.Visible = False
            End If
            ' The text boxes, labels and list used by other modes are cleared or hidden so only
            ' the item's date entry remains.
            TextBox1.Text = ""
            TextBox1.Visible = False
            Label2.Visible = False
            Label4.Visible = False
            TextBox4.Visible = False
            TextBox1.Visible = False
            TextBox1.Text = ""
            TextBox4.Text = ""
            ' TextBox5 shows Validity at the selected index, so Validity needs an entry for each
            ' item in ComboBox2.
            TextBox5.Text = Validity(ComboBox2.SelectedIndex)
            Label2.Visible = False
            Label4.Visible = False
            TextBox4.Visible = False
            TextBox1.Visible = False
            TextBox3.Visible = False
            Label6.Visible = False
            ListBox1.Visible = False
            Button34.Visible = False
            ReviewNameDueDatesByItemToolStripMenuItem.Enabled = True
            ' The menu entry is enabled and retitled with the chosen item's text.
            ReviewNameDueDatesByItemToolStripMenuItem.Text = "Review Due Dates For " & ComboBox2.SelectedItem & " By Name"
            CB2 = ComboBox2.SelectedIndex
        End If
    End Sub

End Class
