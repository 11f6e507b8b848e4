' Builds the due-trainings list for a chosen date range in two passes over shared per-person,
' per-item arrays. The first pass checks every name in ComboBox1 against every item in ComboBox2.
' It keeps pairs whose scheduled date is already due or falls inside the picker range, and copies
' each one into parallel arrays indexed by a running count. The second pass clears ListView2 and
' rebuilds it from those arrays, colouring overdue rows red, rows inside the warning period orange
' and the rest black. The shared counters Namec and Itemc drive both loops and are left at zero
' afterwards, which the subitem colouring relies on.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button32_Click_2(sender As Object, e As EventArgs) Handles Button32.Click ' This has the button that reveals due trainings within a set period
        Scheduled = "Yes"

        Button10.Visible = False
        ComboBox1.Text = "Choose name"
        ComboBox2.Text = "Choose item"
        Label3.Visible = True
        Label5.Visible = True
        Button1.Visible = False
        Button22.Visible = False
        Button23.Visible = False
        ' One day is taken off the start and added to the end because the window test below uses
        ' strict > and <. With the pickers on days D1 and D2, the bounds become D1−1 and D2+1, so
        ' a date falling at midnight on D1 or on D2 still counts as inside.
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

        Dim found As Integer
        Dim v As Integer = 0
        ' Local buffer for the cleaned date text used in the second pass; it has slots 0 to 1000,
        ' so it matches the row arrays only while at most 1001 rows are collected.
        Dim Datesl(1000) As String
        Button12.Visible = True
        ' Namec and Itemc are shared fields, not locals. Each loop runs from their current value
        ' up to the combo box item count, and they are reset to 0 only after the loops end. Both
        ' must therefore be 0 when this handler starts, or earlier names and items are skipped.
        Do Until Namec = ComboBox1.Items.Count
            Do Until Itemc = ComboBox2.Items.Count
                ' A value equal to midnight with no date part is what an unassigned Date holds, so
                ' such pairs count as having no schedule and get no row at all.
                If DateScehduledxx(Namec, Itemc) = "12:00:00 AM" Then
                Else
                    ' Anything due today or earlier is overdue regardless of the picker range; it
                    ' is marked EXPIRED here and coloured red in the second pass.
                    If DateScehduledxx(Namec, Itemc) <= Today Then
                        ListView2.Visible = True
                        Candidate(Namec) = ComboBox1.Items(Namec)
                        Check(Itemc) = ComboBox2.Items(Itemc)

                        Expired(Namec, Itemc) = " EXPIRED"


                        ' A trainer value equal to this marker string makes the row show only the
                        ' person's name with an empty trainer column. Either way the pair is still
                        ' counted and copied into the arrays below.
                        If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                            Dim li As ListViewItem
                            li = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                            li.SubItems.Add(Trainer(Namec, Itemc))
                            found += 1
                            ' Snapshot of the pair into parallel arrays at index v; the second
                            ' pass reads only these arrays, so every field it prints must be
                            ' copied here. Dateline comes from Dates, not from DateScehduledxx,
                            ' and it is Dateline that the second pass classifies by.
                            Dateline(v) = Dates(Namec, Itemc)
                            Datessl(v) = Datess(Namec, Itemc)
                            Candidatel(v) = Candidate(Namec)
                            Trainerl(v) = Trainer(Namec, Itemc)
                            SchDatel(v) = SchDate(Namec, Itemc)
                            Checkl(v) = Check(Itemc)
                            Expiredl(v) = Expired(Namec, Itemc)
                            Formatdatel(v) = Formatdate(Itemc)
                            Datescheduledp(v) = DateScehduledxx(Namec, Itemc)

                            ' When the item's Formatdate flag is "No", only characters 1 to 7 of
                            ' the display date are kept; Mid returns the whole text if it is
                            ' shorter than that.
                            If Formatdatel(v) = "No" Then
                                Datessl(v) = Mid(Datessl(v), 1, 7)
                            End If
                            Col(v) = "Red"
                            Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                            Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                            ' Countname and Countitem record which name index and item index
                            ' produced row v, so each row can be traced back to its cell in the
                            ' two-dimensional arrays.
                            Countname(v) = Namec
                            Countitem(v) = Itemc
                            v += 1
                        Else
                            Dim lx As ListViewItem
                            ' Reads the name straight from ComboBox1, which gives the same value
                            ' that was just stored in Candidate(Namec).
                            lx = ListView2.Items.Add(ComboBox1.Items(Namec))
                            lx.SubItems.Add("")
                            found += 1
                            Dateline(v) = Dates(Namec, Itemc)
                            Datessl(v) = Datess(Namec, Itemc)
                            Candidatel(v) = Candidate(Namec)
                            Trainerl(v) = Trainer(Namec, Itemc)
                            SchDatel(v) = SchDate(Namec, Itemc)
                            Checkl(v) = Check(Itemc)
                            Expiredl(v) = Expired(Namec, Itemc)
                            Formatdatel(v) = Formatdate(Itemc)
                            Datescheduledp(v) = DateScehduledxx(Namec, Itemc)

                            If Formatdatel(v) = "No" Then
                                Datessl(v) = Mid(Datessl(v), 1, 7)
                            End If
                            Col(v) = "Red"
                            Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                            Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                            Countname(v) = Namec
                            Countitem(v) = Itemc
                            v += 1
                        End If

                    Else

                        ' Not yet due: the pair is listed only if its scheduled date lies strictly
                        ' between Fromdate and Todate. Future dates outside the picker range are
                        ' dropped without a row.
                        If DateScehduledxx(Namec, Itemc) > Fromdate And DateScehduledxx(Namec, Itemc) < Todate Then
                            ' Orange means within WarningMonths of the due date. With
                            ' WarningMonths = 2, a date ten days ahead has today after its
                            ' two-months-earlier point and before the date itself, so it goes
                            ' orange. A date five months ahead fails the first test and falls to
                            ' the black branch.
                            If Today > DateScehduledxx(Namec, Itemc).AddMonths(-WarningMonths) And Today < DateScehduledxx(Namec, Itemc) Then
                                ListView2.Visible = True
                                Candidate(Namec) = ComboBox1.Items(Namec)
                                Check(Itemc) = ComboBox2.Items(Itemc)

                                ' Not expired, so the status column is a single space instead of
                                ' EXPIRED.
                                Expired(Namec, Itemc) = " "


                                If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                    Dim lp As ListViewItem
                                    lp = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                    lp.SubItems.Add(Trainer(Namec, Itemc))
                                    found += 1
                                    Dateline(v) = Dates(Namec, Itemc)
                                    Datessl(v) = Datess(Namec, Itemc)
                                    Candidatel(v) = Candidate(Namec)
                                    Trainerl(v) = Trainer(Namec, Itemc)
                                    SchDatel(v) = SchDate(Namec, Itemc)
                                    Checkl(v) = Check(Itemc)
                                    Expiredl(v) = Expired(Namec, Itemc)
                                    Formatdatel(v) = Formatdate(Itemc)
                                    Datescheduledp(v) = DateScehduledxx(Namec, Itemc)

                                    If Formatdatel(v) = "No" Then
                                        Datessl(v) = Mid(Datessl(v), 1, 7)
                                    End If
                                    Col(v) = "Orange"
                                    Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                                    Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                    Countname(v) = Namec
                                    Countitem(v) = Itemc
                                    v += 1
                                Else
                                    Dim lx As ListViewItem
                                    lx = ListView2.Items.Add(ComboBox1.Items(Namec))
                                    lx.SubItems.Add("")
                                    found += 1
                                    Dateline(v) = Dates(Namec, Itemc)
                                    Datessl(v) = Datess(Namec, Itemc)
                                    Candidatel(v) = Candidate(Namec)
                                    Trainerl(v) = Trainer(Namec, Itemc)
                                    SchDatel(v) = SchDate(Namec, Itemc)
                                    Checkl(v) = Check(Itemc)
                                    Expiredl(v) = Expired(Namec, Itemc)
                                    Formatdatel(v) = Formatdate(Itemc)
                                    Datescheduledp(v) = DateScehduledxx(Namec, Itemc)

                                    If Formatdatel(v) = "No" Then
                                        Datessl(v) = Mid(Datessl(v), 1, 7)
                                    End If
                                    Col(v) = "Orange"
                                    Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                                    Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                    Countname(v) = Namec
                                    Countitem(v) = Itemc
                                    v += 1

                                End If
                            Else

                                ' In range but outside the warning period: the pair is recorded
                                ' exactly as above, only with colour Black.
                                ListView2.Visible = True
                                Candidate(Namec) = ComboBox1.Items(Namec)
                                Check(Itemc) = ComboBox2.Items(Itemc)

                                Expired(Namec, Itemc) = " "

                                If Trainer(Namec, Itemc) <> "#ERROR 448#" Then
                                    Dim lm As ListViewItem
                                    lm = ListView2.Items.Add(Candidate(Namec) & "  " & Check(Itemc) & "  " & Datess(Namec, Itemc) & "  " & Expired(Namec, Itemc))
                                    lm.SubItems.Add(Trainer(Namec, Itemc))
                                    found += 1
                                    Dateline(v) = Dates(Namec, Itemc)
                                    Datessl(v) = Datess(Namec, Itemc)
                                    Candidatel(v) = Candidate(Namec)
                                    Trainerl(v) = Trainer(Namec, Itemc)
                                    SchDatel(v) = SchDate(Namec, Itemc)
                                    Checkl(v) = Check(Itemc)
                                    Expiredl(v) = Expired(Namec, Itemc)
                                    Formatdatel(v) = Formatdate(Itemc)
                                    Datescheduledp(v) = DateScehduledxx(Namec, Itemc)
                                    If Formatdatel(v) = "No" Then
                                        Datessl(v) = Mid(Datessl(v), 1, 7)
                                    End If
                                    Col(v) = "Black"
                                    Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                                    Datesss(Namec, Itemc) = Dates(Namec, Itemc)
                                    Countname(v) = Namec
                                    Countitem(v) = Itemc
                                    v += 1
                                Else
                                    Dim lx As ListViewItem
                                    lx = ListView2.Items.Add(ComboBox1.Items(Namec))
                                    lx.SubItems.Add("")
                                    found += 1
                                    Dateline(v) = Dates(Namec, Itemc)
                                    Datessl(v) = Datess(Namec, Itemc)
                                    Candidatel(v) = Candidate(Namec)
                                    Trainerl(v) = Trainer(Namec, Itemc)
                                    SchDatel(v) = SchDate(Namec, Itemc)
                                    Checkl(v) = Check(Itemc)
                                    Expiredl(v) = Expired(Namec, Itemc)
                                    Formatdatel(v) = Formatdate(Itemc)
                                    Datescheduledp(v) = DateScehduledxx(Namec, Itemc)

                                    If Formatdatel(v) = "No" Then
                                        Datessl(v) = Mid(Datessl(v), 1, 7)
                                    End If
                                    Col(v) = "Black"
                                    Entry(v) = Candidatel(v) & "  " & Checkl(v) & "  " & Datessl(v) & "  " & Expiredl(v) & "            " & Trainerl(v)
                                    Datesss(Namec, Itemc) = Dates(Namec, Itemc)

                                    Countname(v) = Namec
                                    Countitem(v) = Itemc
                                    v += 1


                                End If
                            End If
                        End If

                    End If
                End If
                Itemc += 1
            Loop
            ' The item index goes back to 0 before moving to the next name, so each name is
            ' checked against every item.
            Itemc = 0
            Namec += 1
        Loop
        ' Leaves Namec at 0 for the next call. Itemc is already 0 here, which the SubItems(Itemc +
        ' 1) calls below depend on.
        Namec = 0

        Dim g As Integer = 0
        ' Second pass: the uncoloured rows from the first pass are discarded, and the list is
        ' rebuilt from the arrays, one row per index g, this time with colours.
        ListView2.Items.Clear()
        Do Until g = v

            Datesl(g) = Datessl(g)
            ' Star characters and a "> " pair in the stored date text become spaces for display;
            ' Datessl itself is left unchanged.
            Datesl(g) = Replace(Datesl(g), "*", " ")
            Datesl(g) = Replace(Datesl(g), "> ", " ")


            ' Same three-way split as the first pass, but tested on Dateline; a row whose Dateline
            ' meets none of the conditions is not re-added.
            If Dateline(g) <= Today Then
                If Trainerl(g) <> "#ERROR 448#" Then
                    Dim li As ListViewItem
                    li = ListView2.Items.Add(Candidatel(g) & "  " & Checkl(g) & "  " & Datesl(g) & "  " & Expiredl(g))
                    ' Items.Item(g) is the row just added only while every earlier index also
                    ' added exactly one row, since rows are appended in order.
                    ListView2.Items.Item(g).ForeColor = Color.Red
                    li.SubItems.Add(Trainerl(g))
                    ' Turning off the item style lets the trainer column keep its own colour.
                    ' Itemc is 0 here, so SubItems(Itemc + 1) is subitem 1, the trainer column
                    ' added just above, which is set to black while the name text stays red.
                    li.UseItemStyleForSubItems = False
                    li.SubItems(Itemc + 1).ForeColor = Color.Black
                Else
                    Dim li As ListViewItem
                    ' The row's own name, kept in Candidatel by the first pass.
                    li = ListView2.Items.Add(Candidatel(g))
                    ListView2.Items.Item(g).ForeColor = Color.Red
                    li.SubItems.Add("")
                    li.UseItemStyleForSubItems = False
                    li.SubItems(Itemc + 1).ForeColor = Color.Black
                End If
            Else

                If Dateline(g) > (Fromdate) And Dateline(g) < (Todate) Then
                    If Today > Dateline(g).AddMonths(-WarningMonths) And Today < Dateline(g) Then
                        If Trainerl(g) <> "#ERROR 448#" Then
                            Dim lh As ListViewItem
                            lh = ListView2.Items.Add(Candidatel(g) & "  " & Checkl(g) & "  " & Datesl(g) & "  " & Expiredl(g))
                            ListView2.Items.Item(g).ForeColor = Color.Orange
                            lh.SubItems.Add(Trainerl(g))
                            lh.UseItemStyleForSubItems = False
                            lh.SubItems(Itemc + 1).ForeColor = Color.Black
                        Else
                            Dim lh As ListViewItem
                            lh = ListView2.Items.Add(Candidatel(g))
                            ListView2.Items.Item(g).ForeColor = Color.Orange
                            lh.SubItems.Add("")
                            lh.UseItemStyleForSubItems = False
                            lh.SubItems(Itemc + 1).ForeColor = Color.Black
                        End If
                    Else


                        If Trainerl(g) <> "#ERROR 448#" Then
                            Dim lh As ListViewItem
                            lh = ListView2.Items.Add(Candidatel(g) & "  " & Checkl(g) & "  " & Datesl(g) & "  " & Expiredl(g))
                            ' Black rows keep the item style, so the trainer column simply takes
                            ' the same black colour.
                            ListView2.Items.Item(g).ForeColor = Color.Black
                            lh.SubItems.Add(Trainerl(g))
                        Else
                            Dim lh As ListViewItem
                            lh = ListView2.Items.Add(Candidatel(g))
                            ListView2.Items.Item(g).ForeColor = Color.Black
                            lh.SubItems.Add("")
                        End If
                    End If

                End If


            End If
            g += 1
        Loop

        ' found rises once for every row added in the first pass, so it ends equal to v. Zero
        ' means nothing was due, and the view falls back to ListView1 with a message.
        If found = 0 Then
            ListView2.Visible = False
            ListView1.Visible = True
            Button9.Visible = True
            MsgBox("There are no items due within this time period.", , "No Items Due")
        End If

        Button25.Visible = True

        Searchlist = "Future"
        ' With results shown, the date pickers and their labels are hidden; with none they stay
        ' visible so another range can be picked.
        If found <> 0 Then
            DateTimePicker1.Visible = False
            DateTimePicker2.Visible = False
            Label3.Visible = False
            Label5.Visible = False
            Button9.Visible = False
        End If

    End Sub

End Class
