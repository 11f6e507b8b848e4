' Holds event handlers that search training records by up to five text terms and show the matches.
' They also print either those matches or the full lists, 30 rows per page. The search handlers
' fill form-level result arrays and a ListView at the same row index. The print handlers later
' read back exactly as many rows as that ListView holds. Each print menu handler resets the shared
' Linesprinted cursor, seeds PrintDialog1 from its PrintDocument, and starts printing. The
' matching PrintPage handler then draws rows from Linesprinted onward. It uses its own page index
' field to decide whether another page follows, and resets both the index and the cursor after the
' last page.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Windows.Forms.ListView
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Searches the rows of ListView2 and lists the matches in ListView6, each coloured by its Col
    ''' value, with the trainer in a black second column. Matches are also copied in order into
    ''' Entryxx, Colxx and Trainerxx, starting at index 0.
    ''' </summary>
    Private Sub CriteriaToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CriteriaToolStripMenuItem.Click

        Dim Searching(5) As String
        Dim N As Integer
        Dim ee As Integer
        Dim rr As Integer
        Dim z() As String
        z = New String(1000) {}
        ' Blanks the first 1000 slots of each result array so that entries from an earlier, larger
        ' search cannot remain past the new match count.
        For N = 0 To 1000 - 1
            Listeditems(N) = ""
            Entryxx(N) = ""
            Trainerxx(N) = ""
        Next
        N = 0
        ' Val gives 0 for a cancelled box or non-numeric text, and that ends the search with the
        ' previous results left in place. So does a count outside the 1 to 5 terms the search holds.
        ee = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))

        If ee < 1 Or ee > 5 Then
            Exit Sub
        End If
        N = 0
        Searching(0) = ""
        Searching(1) = ""
        Searching(2) = ""
        Searching(3) = ""
        Searching(4) = ""
        Dim s As String = "first"
        ' Asks for exactly ee terms. A blank or cancelled term ends the search before any result
        ' list is cleared or refilled.
        Do Until N = ee
            Searching(N) = InputBox("What would you like to search for?", "Search Criteria")
            If Searching(N) = "" Then

                Exit Sub
            Else

            End If
            N = N + 1
        Loop
        N = 1
        ansp = Searching(0)
        ansp1 = Searching(1)
        ansp2 = Searching(2)
        ansp3 = Searching(3)
        ansp4 = Searching(4)

        ' Unused term slots are filled with the last term given, because String.Contains("") is
        ' True for every string. A blank slot would make an any-term search match every row. With
        ' ee = 2 and terms "fire" and "aid", the five tested terms are fire, aid, aid, aid, aid.
        ' Repeating a term changes neither the Or nor the And result.
        If ee = 4 Then
            ansp4 = ansp3
        End If
        If ee = 3 Then

            ansp3 = ansp2
            ansp4 = ansp2
        End If

        If ee = 2 Then

            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If
        If ee = 1 Then

            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If

        Button25.Enabled = False
        ' Yes tests the row for any one term (Or). No requires every term to appear in the row
        ' (And).
        ansp3x = (MsgBox("Do you want to search for records containing either criteria?", vbYesNo, "Search Option"))

        N = 0
        If ee = 5 Then
            ' The summary joins only the terms the user typed, with two spaces between them, so
            ' the padding never shows. Terms fire and aid give "fire  aid".
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If
        If ee = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If
        If ee = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2

        End If
        If ee = 2 Then
            ansallp = ansp & "  " & ansp1
        End If
        If ee = 1 Then

            ansallp = ansp

        End If

        ' Me.Searching is the form member, not the local five-slot array of the same name declared
        ' above, so the joined text outlives this handler.
        Me.Searching = ansallp
        ListView6.Items.Clear()
        N = 0
        ' Entryx, Entry, Col and Trainerl are read as parallel arrays at the same row index N. rr
        ' counts the matches and is the next free slot in the result arrays.
        Do Until N = ListView2.Items.Count
            If ansp3x = MsgBoxResult.Yes Then
                ' Contains is case-sensitive and matches anywhere in the text, so "aid" matches
                ' "first aid" but not "Aid".
                If Entryx(N).Contains(ansp) = True Or Entryx(N).Contains(ansp1) = True Or Entryx(N).Contains(ansp2) = True Or Entryx(N).Contains(ansp3) = True Or Entryx(N).Contains(ansp4) = True Then
                    Trainerxx(rr) = (Trainerl(N))
                    ' In this any-term branch, the stored Entry(N) itself loses every "*" and
                    ' every "> " before it is copied and shown. The all-terms branch below copies
                    ' Entry(N) as it is.
                    Entry(N) = Entry(N).Replace("*", "")
                    Entry(N) = Entry(N).Replace("> ", "")

                    Entryxx(rr) = Entry(N)
                    Colxx(rr) = Col(N)
                    rr = rr + 1
                    ' A match is always counted in the result arrays. It is added to ListView6
                    ' only when Col(N) is exactly "Red", "Orange" or "Green".
                    If Col(N) = "Red" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Red
                        item.SubItems.Add(Trainerl(N))
                        ' Without UseItemStyleForSubItems = False, the trainer column would take
                        ' the item's colour and the black set on the next line would have no
                        ' effect.
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    ElseIf Col(N) = "Orange" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Orange
                        item.SubItems.Add(Trainerl(N))
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    ElseIf Col(N) = "Green" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Green
                        item.SubItems.Add(Trainerl(N))
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    End If

                End If
                ee = 1
            Else
                ' Same copying and colouring as the any-term branch, but every one of the five
                ' tested terms must be in Entryx(N).
                If Entryx(N).Contains(ansp) = True And Entryx(N).Contains(ansp1) = True And Entryx(N).Contains(ansp2) = True And Entryx(N).Contains(ansp3) = True And Entryx(N).Contains(ansp4) = True Then
                    Entryxx(rr) = Entry(N)
                    Colxx(rr) = Col(N)
                    Trainerxx(rr) = (Trainerl(N))

                    rr = rr + 1
                    If Col(N) = "Red" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Red
                        item.SubItems.Add(Trainerl(N))
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    ElseIf Col(N) = "Orange" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Orange
                        item.SubItems.Add(Trainerl(N))
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    ElseIf Col(N) = "Green" Then

                        Dim item As ListViewItem = ListView6.Items.Add(Entry(N))
                        item.ForeColor = Color.Green
                        item.SubItems.Add(Trainerl(N))
                        item.UseItemStyleForSubItems = False
                        item.SubItems(1).ForeColor = Color.Black

                    End If
                Else

                End If
                ee = 4
            End If

            N = N + 1
        Loop
        N = 0
        ListView6.Visible = True

    End Sub

    ''' <summary>
    ''' Clears Listeditems and copies one Entry per ListView2 row into it, then prints through
    ''' PrintDocument9.
    ''' </summary>
    Private Sub PrintListviewToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Linesprinted = 0
        Pages = 0
        Dim N As Integer
        For N = 0 To 1000 - 1
            Listeditems(N) = ""
        Next
        N = 0

        For N = 0 To ListView2.Items.Count - 1
            Listeditems(N) = Entry(N)
        Next
        N = 0

        ' The dialog opens with the document's current printer. Its choice is copied back only on
        ' OK, so Cancel leaves the document as it was and prints nothing.
        PrintDialog1.PrinterSettings = PrintDocument9.PrinterSettings


        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument9.PrinterSettings = PrintDialog1.PrinterSettings
            ' Landscape is set after the dialog closes, so it replaces any orientation chosen
            ' there. Print() then raises PrintPage once per page.
            PrintDocument9.DefaultPageSettings.Landscape = True
            PrintDocument9.Print()
        End If


    End Sub

    ''' <summary>
    ''' Prints the search results held in ListView7. Each row is read from Candidatelx, Checklx,
    ''' Datedonelx and SchDatelx at the row's index, which match the list items because the search
    ''' fills both together.
    ''' </summary>
    Private Sub PrintDocument11_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument11.PrintPage
        PageUnits(sender, e)

        Dim printFont As New Font("ariel", 8, FontStyle.Regular)
        Dim printFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim printFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim printFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim x As Integer
        Dim y As Integer

        Dim printPen As New Pen(Color.Aqua, 20)

        x = 30
        y = 30

        ' The heading shows the DateTimePicker1 to DateTimePicker2 range as day/month/year, with
        ' numbers that are not zero-padded.
        e.Graphics.DrawString("Training Completed  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value).ToString, printFont4, Brushes.Black, x, y)
        y = y + 30
        ' Each page holds 30 rows. For 65 rows, Pages is 3: page 0 prints rows 0 to 29, page 1
        ' prints rows 30 to 59, and page 2 prints rows 60 to 64, where Math.Min stops at the
        ' count. With no rows, Pages is 0, the Else branch gives Remainder 0, and the page carries
        ' only the heading.
        Pages = Math.Ceiling(ListView7.Items.Count / 30)
        If CriteriaPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView7.Items.Count)
        Else
            Remainder = ListView7.Items.Count - Linesprinted
        End If

        ' Linesprinted persists across PrintPage calls, so each page resumes at the row after the
        ' last one printed.
        While Linesprinted <> Remainder

            ' Columns are drawn at x = 30, 330, 530 and 730, with rows 15 units apart below the
            ' heading.
            e.Graphics.DrawString(Candidatelx(Linesprinted).ToString, printFont4, Brushes.Black, x, y)

            x = x + 300

            e.Graphics.DrawString(Checklx(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            x = x + 200
            e.Graphics.DrawString(Datedonelx(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            x = x + 200

            e.Graphics.DrawString(SchDatelx(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            y = y + 15
            x = 30
            Linesprinted = Linesprinted + 1


        End While

        CriteriaPrintPageIndex = CriteriaPrintPageIndex + 1

        ' Once the index reaches Pages, printing stops and both the index and the cursor return to
        ' 0 for the next job.
        If CriteriaPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            CriteriaPrintPageIndex = 0
            Linesprinted = 0
        End If
    End Sub

    ''' <summary>
    ''' Searches the rows of ListView4 and refills ListView7, along with Candidatelx, Checklx,
    ''' Datedonelx and SchDatelx, from Candidatel, Checkl, Datedonel and SchDatel at the matching
    ''' row.
    ''' </summary>
    Private Sub CriteriaToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles CriteriaToolStripMenuItem3.Click
        Dim ee As Integer
        Dim Searching(5) As String
        Dim N As Integer
        Dim z() As String
        z = New String(1000) {}
        ' Val gives 0 for a cancelled box or non-numeric text, and that ends the search with the
        ' previous results left in place. So does a count outside the 1 to 5 terms the search holds.
        ee = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If ee < 1 Or ee > 5 Then
            Exit Sub
        End If
        N = 0
        Searching(0) = ""
        Searching(1) = ""
        Searching(2) = ""
        Searching(3) = ""
        Searching(4) = ""
        Dim s As String = "first"
        ' A blank or cancelled term exits here with ListView7 and the result arrays unchanged.
        Do Until N = ee
            Searching(N) = InputBox("What would you like to search for?", "Search Criteria")
            If Searching(N) = "" Then
                Exit Sub
            Else

            End If
            N = N + 1
        Loop
        N = 1
        ansp = Searching(0)
        ansp1 = Searching(1)
        ansp2 = Searching(2)
        ansp3 = Searching(3)
        ansp4 = Searching(4)

        ' Pads the unused term slots with the last term typed, as in the first search, so empty
        ' strings never reach Contains.
        If ee = 4 Then
            ansp4 = ansp3
        End If
        If ee = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2
        End If

        If ee = 2 Then
            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If
        If ee = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If


        ' Yes matches rows containing any term, and No matches rows containing all of them.
        ansp3x = (MsgBox("Do you want to search for records containing either criteria?", vbYesNo, "Search Option"))

        N = 0
        If ee = 5 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If
        If ee = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If
        If ee = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2

        End If
        If ee = 2 Then
            ansallp = ansp & "  " & ansp1
        End If
        If ee = 1 Then

            ansallp = ansp

        End If

        ' Stores the joined term text in the form-level Searching member.
        Me.Searching = ansallp

        ' The result arrays are not cleared, but each match sets them at index rr alongside a new
        ' ListView7 item. So the first ListView7.Items.Count entries always belong to this search,
        ' and PrintDocument11 reads no further than that.
        ListView7.Items.Clear()
        N = 0
        Dim rr As Integer
        Do Until N = ListView4.Items.Count
            ' Both branches test Entry, which holds the rows of ListView4.
            If ansp3x = MsgBoxResult.Yes Then
                If Entry(N).Contains(ansp) = True Or Entry(N).Contains(ansp1) = True Or Entry(N).Contains(ansp2) = True Or Entry(N).Contains(ansp3) = True Or Entry(N).Contains(ansp4) = True Then
                    ' The four fields are copied into the x arrays at index rr, so the printout
                    ' shows the same rows, in the same order, as ListView7.
                    Candidatelx(rr) = (Candidatel(N))
                    Checklx(rr) = (Checkl(N))
                    Datedonelx(rr) = (Datedonel(N))
                    SchDatelx(rr) = (SchDatel(N))
                    rr = rr + 1


                    Dim item As ListViewItem = ListView7.Items.Add(Candidatel(N))

                    item.SubItems.Add(Checkl(N))
                    item.SubItems.Add(Datedonel(N))
                    item.SubItems.Add(SchDatel(N))

                End If

            Else
                ' All-terms test: each of the five tested terms must occur in Entry(N).
                If Entry(N).Contains(ansp) = True And Entry(N).Contains(ansp1) = True And Entry(N).Contains(ansp2) = True And Entry(N).Contains(ansp3) = True And Entry(N).Contains(ansp4) = True Then
                    Candidatelx(rr) = (Candidatel(N))
                    Checklx(rr) = (Checkl(N))
                    Datedonelx(rr) = (Datedonel(N))
                    SchDatelx(rr) = (SchDatel(N))
                    rr = rr + 1

                    Dim item As ListViewItem = ListView7.Items.Add(Candidatel(N))
                    item.SubItems.Add(Checkl(N))
                    item.SubItems.Add(Datedonel(N))
                    item.SubItems.Add(SchDatel(N))
                End If
            End If
            N = N + 1
        Loop
        N = 0
        ListView7.Visible = True
    End Sub

    ''' <summary>
    ''' Hides ListBox1, ListBox2 and Button34 together.
    ''' </summary>
    Private Sub CloseToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem1.Click
        ListBox1.Visible = False
        Button34.Visible = False
        ListBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Does the same search as CriteriaToolStripMenuItem3, but shows ListView7 before prompting, so
    ''' the list stays visible even if the search is cancelled.
    ''' </summary>
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ListView7.Visible = True

        Dim ee As Integer
        Dim Searching(5) As String
        Dim N As Integer
        Dim z() As String
        z = New String(1000) {}
        ' Val gives 0 for a cancelled box or non-numeric text, and that ends the search with the
        ' previous results left in place. So does a count outside the 1 to 5 terms the search holds.
        ee = Val(InputBox("How many criteria items do you want to search?", "Criteia Items"))
        If ee < 1 Or ee > 5 Then
            Exit Sub
        End If
        N = 0
        Searching(0) = ""
        Searching(1) = ""
        Searching(2) = ""
        Searching(3) = ""
        Searching(4) = ""
        Dim s As String = "first"
        Do Until N = ee
            Searching(N) = InputBox("What would you like to search for?", "Search Criteria")
            If Searching(N) = "" Then
                Exit Sub
            Else

            End If
            N = N + 1
        Loop
        N = 1
        ansp = Searching(0)
        ansp1 = Searching(1)
        ansp2 = Searching(2)
        ansp3 = Searching(3)
        ansp4 = Searching(4)

        If ee = 4 Then
            ansp4 = ansp3
        End If
        If ee = 3 Then
            ansp3 = ansp2
            ansp4 = ansp2
        End If

        If ee = 2 Then
            ansp4 = ansp1
            ansp3 = ansp1
            ansp2 = ansp1
        End If
        If ee = 1 Then
            ansp4 = ansp
            ansp3 = ansp
            ansp2 = ansp
            ansp1 = ansp
        End If


        ' The answer decides which branch of the loop below tests each row.
        ansp3x = (MsgBox("Do you want to search for records containing either criteria?", vbYesNo, "Search Option"))

        N = 0
        If ee = 5 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3 & "  " & ansp4
        End If
        If ee = 4 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2 & "  " & ansp3
        End If
        If ee = 3 Then
            ansallp = ansp & "  " & ansp1 & "  " & ansp2

        End If
        If ee = 2 Then
            ansallp = ansp & "  " & ansp1
        End If
        If ee = 1 Then

            ansallp = ansp

        End If

        Me.Searching = ansallp

        ' Each match writes the x arrays at index rr and adds a ListView7 item together, which
        ' keeps the printout aligned with the list.
        ListView7.Items.Clear()
        N = 0
        Dim rr As Integer
        Do Until N = ListView4.Items.Count
            ' Both branches test Entry, which holds the rows of ListView4.
            If ansp3x = MsgBoxResult.Yes Then
                If Entry(N).Contains(ansp) = True Or Entry(N).Contains(ansp1) = True Or Entry(N).Contains(ansp2) = True Or Entry(N).Contains(ansp3) = True Or Entry(N).Contains(ansp4) = True Then
                    Candidatelx(rr) = (Candidatel(N))
                    Checklx(rr) = (Checkl(N))
                    Datedonelx(rr) = (Datedonel(N))
                    SchDatelx(rr) = (SchDatel(N))
                    rr = rr + 1


                    Dim item As ListViewItem = ListView7.Items.Add(Candidatel(N))

                    item.SubItems.Add(Checkl(N))
                    item.SubItems.Add(Datedonel(N))
                    item.SubItems.Add(SchDatel(N))

                End If

            Else
                If Entry(N).Contains(ansp) = True And Entry(N).Contains(ansp1) = True And Entry(N).Contains(ansp2) = True And Entry(N).Contains(ansp3) = True And Entry(N).Contains(ansp4) = True Then
                    Candidatelx(rr) = (Candidatel(N))
                    Checklx(rr) = (Checkl(N))
                    Datedonelx(rr) = (Datedonel(N))
                    SchDatelx(rr) = (SchDatel(N))
                    rr = rr + 1

                    Dim item As ListViewItem = ListView7.Items.Add(Candidatel(N))
                    item.SubItems.Add(Checkl(N))
                    item.SubItems.Add(Datedonel(N))
                    item.SubItems.Add(SchDatel(N))
                End If
            End If
            N = N + 1
        Loop
        N = 0

    End Sub

    ''' <summary>
    ''' Resets the shared cursor and page count, fills Listeditems from Entry for the ListView2
    ''' rows, and prints the ListView7 results through PrintDocument11.
    ''' </summary>
    Private Sub CriteriaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CriteriaToolStripMenuItem2.Click
        Linesprinted = 0
        Pages = 0
        Dim N As Integer
        For N = 0 To 1000 - 1
            Listeditems(N) = ""
        Next
        N = 0

        For N = 0 To ListView2.Items.Count - 1
            Listeditems(N) = Entry(N)
        Next
        N = 0

        ' Printer choice is copied back to PrintDocument11 only when the dialog returns OK.
        PrintDialog1.PrinterSettings = PrintDocument11.PrinterSettings


        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument11.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument11.DefaultPageSettings.Landscape = True
            PrintDocument11.Print()
        End If
    End Sub


    Private Sub HelloToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelloToolStripMenuItem.Click
        ' Hides the search result list. Its items and arrays are kept.
        ListView7.Visible = False
    End Sub

    Private Sub ContextMenuStrip8_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip8.Opening

    End Sub

    ''' <summary>
    ''' Prints every ListView4 row through PrintDocument12, after the same reset of Linesprinted,
    ''' Pages and Listeditems.
    ''' </summary>
    Private Sub ListViewPrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListViewPrintToolStripMenuItem.Click
        Linesprinted = 0
        Pages = 0
        Dim N As Integer
        For N = 0 To 1000 - 1
            Listeditems(N) = ""
        Next
        N = 0

        For N = 0 To ListView2.Items.Count - 1
            Listeditems(N) = Entry(N)
        Next
        N = 0

        PrintDialog1.PrinterSettings = PrintDocument12.PrinterSettings


        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument12.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument12.DefaultPageSettings.Landscape = True
            PrintDocument12.Print()
        End If

    End Sub

    ''' <summary>
    ''' Prints all ListView4 rows from Candidatel, Checkl, Datedonel and SchDatel, using the same
    ''' 30-row paging and column layout as the results printout. It keeps its own page index.
    ''' </summary>
    Private Sub PrintDocument12_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument12.PrintPage
        PageUnits(sender, e)

        Dim printFont As New Font("ariel", 8, FontStyle.Regular)
        Dim printFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim printFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim printFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim x As Integer
        Dim y As Integer

        Dim printPen As New Pen(Color.Aqua, 20)

        x = 30
        y = 30

        e.Graphics.DrawString("Training Completed  " & DatePart(DateInterval.Day, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker1.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker1.Value) & " To " & DatePart(DateInterval.Day, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Month, DateTimePicker2.Value) & "/" & DatePart(DateInterval.Year, DateTimePicker2.Value).ToString, printFont4, Brushes.Black, x, y)
        y = y + 30
        ' With 31 rows, Pages is 2: the first page prints rows 0 to 29 and the second prints row
        ' 30 alone.
        Pages = Math.Ceiling(ListView4.Items.Count / 30)
        If TrainingCompletedPrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView4.Items.Count)
        Else
            Remainder = ListView4.Items.Count - Linesprinted
        End If

        While Linesprinted <> Remainder

            ' Linesprinted indexes the source arrays directly, so those arrays must hold at least
            ' ListView4.Items.Count entries.
            e.Graphics.DrawString(Candidatel(Linesprinted).ToString, printFont4, Brushes.Black, x, y)

            x = x + 300

            e.Graphics.DrawString(Checkl(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            x = x + 200
            e.Graphics.DrawString(Datedonel(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            x = x + 200

            e.Graphics.DrawString(SchDatel(Linesprinted).ToString, printFont4, Brushes.Black, x, y)
            y = y + 15
            x = 30
            Linesprinted = Linesprinted + 1


        End While

        ' After the last page, TrainingCompletedPrintPageIndex and the row cursor are reset.
        ' Without this, the next print job would start part way through the list.
        TrainingCompletedPrintPageIndex = TrainingCompletedPrintPageIndex + 1

        If TrainingCompletedPrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            TrainingCompletedPrintPageIndex = 0
            Linesprinted = 0
        End If
    End Sub

    ''' <summary>
    ''' Prints the ListView3 schedule. Each row shows Entry at x = 30 and Entry2 at x = 230,
    ''' coloured by how near the due date in Dates(row, Itemc) is.
    ''' </summary>
    Private Sub PrintDocument13_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument13.PrintPage
        PageUnits(sender, e)

        Dim printFont As New Font("ariel", 8, FontStyle.Regular)
        Dim printFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim printFont3 As New Font("ariel", 12, FontStyle.Regular)
        Dim printFont4 As New Font("ariel", 10, FontStyle.Regular)
        Dim x As Integer
        Dim y As Integer

        Dim printPen As New Pen(Color.Aqua, 20)

        x = 30
        y = 30


        ' The heading is the selected ComboBox2 item, so an item must be selected before printing,
        ' followed by today's date 200 units to the right.
        e.Graphics.DrawString(ComboBox2.SelectedItem.ToString, printFont2, Brushes.Black, x, y)

        x = x + 200

        e.Graphics.DrawString(Today, printFont2, Brushes.Black, x, y)

        x = 30
        y = y + 30

        ' Uses the same 30-row paging as the other print handlers, with SchedulePrintPageIndex as
        ' its page counter and rows 20 units apart.
        Pages = Math.Ceiling(ListView3.Items.Count / 30)
        If SchedulePrintPageIndex < Pages Then
            Remainder = Math.Min(Linesprinted + 30, ListView3.Items.Count)
        Else
            Remainder = ListView3.Items.Count - Linesprinted

        End If
        Do Until Linesprinted = Remainder
            e.Graphics.DrawString(Entry(Linesprinted), printFont2, Brushes.Black, x, y)
            x = x + 200
            ' A date up to today prints red. A date within WarningMonths months ahead prints
            ' orange: with WarningMonths = 3, a due date two months away is orange and one five
            ' months away is green.
            If Dates(Linesprinted, Itemc) <= Today Then
                e.Graphics.DrawString(Entry2(Linesprinted), printFont2, Brushes.Red, x, y)
            ElseIf Today > Dates(Linesprinted, Itemc).AddMonths(-WarningMonths) And Today < Dates(Linesprinted, Itemc) Then
                ' A due date exactly WarningMonths months ahead fails the strict > test and prints
                ' green. A due date equal to today is caught by the red test first.
                e.Graphics.DrawString(Entry2(Linesprinted), printFont2, Brushes.Orange, x, y)

            Else
                e.Graphics.DrawString(Entry2(Linesprinted), printFont2, Brushes.Green, x, y)
            End If

            x = 30
            y = y + 20
            Linesprinted = Linesprinted + 1
        Loop
        ' After the last page, the index and the cursor are reset so that the next schedule
        ' printout starts at row 0.
        SchedulePrintPageIndex = SchedulePrintPageIndex + 1
        If SchedulePrintPageIndex < Pages Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            SchedulePrintPageIndex = 0
            Linesprinted = 0
        End If
        ' Runs after every page, so TextBox9 shows Entry(5) once printing finishes.
        TextBox9.Text = Entry(5)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
