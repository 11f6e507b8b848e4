' Runs a training assessment form: it enters elements and competency areas, saves and loads them
' as a file, prints them across pages and totals marks per area. The data lives in shared arrays
' rather than only in the controls. Item, Mark, Comment and Compx hold one value per element at
' the same index as its ListView1 row. Comp holds the area names in ComboBox4's order, and Compx
' stores an index into Comp. Saving writes header fields, then elements, then area names, and both
' load handlers read them back in exactly that order, so the three sequences must change together.
Imports System.Math
Imports System.Drawing.Printing
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per printed page. Each call redraws the whole header and then prints the next
    ''' block of up to 30 element rows. FormPrintPageIndex and Linesprinted tell it where the
    ''' previous page stopped.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument3.PrintPage
        PageUnits(sender, e)
        Dim font As Font = New Font("ariel", 8, FontStyle.Regular)
        Dim font16 As Font = New Font("ariel", 14, FontStyle.Regular)
        Dim font12 As Font = New Font("ariel", 12, FontStyle.Regular)
        Dim font10 As Font = New Font("ariel", 10, FontStyle.Regular)
        Dim Xpos As Integer
        Dim Ypos As Integer


        Dim Current As Integer
        Current = 0
        ' Builds the mark-and-comment text for every row. A mark of 5 prints as N, and a comment
        ' of "#ERROR 448#" is treated as no comment. For example, mark 3 with comment Good gives
        ' five spaces, 3, seven spaces, Good.
        While Current <> ListView1.Items.Count
            If Mark(Current) <> 5 Then
                If Comment(Current) = "#ERROR 448#" Then

                    Entry(Current) = "     " & CStr(Mark(Current))
                Else
                    Entry(Current) = "     " & CStr(Mark(Current)) & "       " & Comment(Current)
                End If
            Else
                If Comment(Current) = "#ERROR 448#" Then

                    Entry(Current) = "     N"

                Else
                    Entry(Current) = "     N       " + Comment(Current)
                End If
            End If
            Current = Current + 1
        End While
        ' Longest is the character length of the longest element name, starting from Item(0). It
        ' sets the Element column width at 7 units per character, so a 20-character name puts the
        ' Mark column 140 units right of x 30.
        Current = 1
        Longest = Len(Item(0))
        While Current < ListView1.Items.Count
            If Len(Item(Current)) > Longest Then
                Longest = Len(Item(Current))
            End If
            Current = Current + 1
        End While
        Current = 0

        ' Header fields are drawn at fixed offsets from x 30. A caption and its value are 20
        ' apart, and separate blocks are 30 apart.
        Xpos = 30
        Ypos = 30

        e.Graphics.DrawString(Title, font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 400
        e.Graphics.DrawString(" Date Completed: " + CStr(Datecheck), font12, Brushes.Black, Xpos, Ypos)

        Xpos = 30
        Ypos = Ypos + 30
        e.Graphics.DrawString("Candidate: ", font12, Brushes.Black, Xpos, Ypos)
        Xpos = 30
        Ypos = Ypos + 20
        e.Graphics.DrawString(Namex, font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 200
        e.Graphics.DrawString("ID " + ArnNumber1, font12, Brushes.Black, Xpos, Ypos)
        Xpos = 30
        Ypos = Ypos + 30


        ' The other-trainee block is drawn only when Other has text. When it is skipped,
        ' everything below it sits 50 units higher.
        If Other <> "" Then
            e.Graphics.DrawString("Other Trainee:", font12, Brushes.Black, Xpos, Ypos)
            Ypos = Ypos + 20
            e.Graphics.DrawString(Other, font12, Brushes.Black, Xpos, Ypos)
            Xpos = Xpos + 200
            e.Graphics.DrawString("ID " + ArnNumber2, font12, Brushes.Black, Xpos, Ypos)
            Xpos = 30
            Ypos = Ypos + 30


        End If
        e.Graphics.DrawString("Trainer:", font12, Brushes.Black, Xpos, Ypos)

        Ypos = Ypos + 20
        e.Graphics.DrawString(Trainer, font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 200
        e.Graphics.DrawString("ID " + ArnNumber3, font12, Brushes.Black, Xpos, Ypos)
        Xpos = 30
        Ypos = Ypos + 30
        ' Misc supplies the caption for the Seat value, so whatever text it holds is printed as
        ' that label.
        e.Graphics.DrawString(Misc + ": ", font12, Brushes.Black, Xpos, Ypos)
        Ypos = Ypos + 20
        Xpos = 30
        e.Graphics.DrawString(Seat, font12, Brushes.Black, Xpos, Ypos)
        Ypos = Ypos + 30
        Xpos = 30
        e.Graphics.DrawString("Result: ", font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 60
        e.Graphics.DrawString(Result, font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 200
        e.Graphics.DrawString("Candidate signature:", font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 350
        e.Graphics.DrawString("Trainer signature:", font12, Brushes.Black, Xpos, Ypos)
        Xpos = 30

        Ypos = Ypos + 40
        e.Graphics.DrawString("Element", font12, Brushes.Black, Xpos, Ypos)
        ' The Mark header uses the same Longest-based offset as the rows below, so headers and
        ' values line up.
        Xpos = Xpos + (Longest * 7)
        e.Graphics.DrawString("Mark", font12, Brushes.Black, Xpos, Ypos)
        Xpos = Xpos + 50
        e.Graphics.DrawString("Comment", font12, Brushes.Black, Xpos, Ypos)
        Ypos = Ypos + 30
        Xpos = 30
        ' Pages is the element count divided by 30, rounded up. With 65 elements Pages is 3: the
        ' first two pages stop 30 rows after Linesprinted and the last runs to row 65.
        Pages = Ceiling(ListView1.Items.Count / 30)

        If FormPrintPageIndex < Pages - 1 Then
            Remainder = Linesprinted + 30
        Else
            Remainder = ListView1.Items.Count

        End If
        ' Draws rows from Linesprinted up to Remainder, 15 units apart. Linesprinted is not reset
        ' here, so the next call resumes at the following row.
        While Linesprinted <> Remainder
            e.Graphics.DrawString(Item(Linesprinted).ToString(), font10, Brushes.Black, Xpos, Ypos)
            Xpos = Xpos + (Longest * 7)
            e.Graphics.DrawString(Entry(Linesprinted).ToString(), font10, Brushes.Black, Xpos, Ypos)
            Xpos = 30
            Ypos = Ypos + 15
            Linesprinted = Linesprinted + 1
            Current = Current + 1

        End While
        ' FormPrintPageIndex and Linesprinted are kept between PrintPage calls so that each page
        ' continues where the previous one stopped.
        FormPrintPageIndex = FormPrintPageIndex + 1

        ' After the last page both counters return to 0, so the next print job starts at the first
        ' row. With no elements Pages is 0, no rows print and a single header page is produced.
        If FormPrintPageIndex < Pages Then

            e.HasMorePages = True
        Else
            e.HasMorePages = False
            FormPrintPageIndex = 0
            Linesprinted = 0

        End If
        ' New fonts are created on every call, so they are disposed on every call.
        font.Dispose()
        font16.Dispose()
        font12.Dispose()
        font10.Dispose()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Form3_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
    End Sub

    ''' <summary>
    ''' Adds TextBox18's text as a new competency area. The list is capped at 10 so that area
    ''' indexes stay within 0 to 9, the range the analysis counts.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim Current As Integer
        Dim Element As String
        If ComboBox4.Items.Count < 10 Then

            Element = TextBox18.Text

            ComboBox4.Items.Add(TextBox18.Text)
            ' The new name goes into Comp at the index it received in ComboBox4, keeping Comp
            ' aligned with the combo box.
            Comp(ComboBox4.Items.Count - 1) = (TextBox18.Text)
            ComboBox4.DroppedDown = True
            TextBox18.Text = ""
            ' This copies the combo box items into Comp so the two stay in the same order.
            While Current <> ComboBox4.Items.Count
                ' Current starts at 0 as a VB local default, so the copy covers every combo box
                ' item.
                Comp(Current) = ComboBox4.Items(Current)
                Current = Current + 1
            End While
            Current = 0
        Else

            MsgBox("There are 10 areas of competency listed, this is the limit, no more can be added", , "limit Reached")
        End If
    End Sub

    ''' <summary>
    ''' When Selected is 1, the chosen area is assigned to the element at selxx and the list is
    ''' rebuilt to show it. Otherwise the choice only updates Rempoint, which Button10 uses as the
    ''' area to remove.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Removing or clearing the items reports index -1 under Mono; the last real choice stays.
        If ComboBox4.SelectedIndex = -1 Then Exit Sub
        If Selected = 1 Then


            ' Compx stores the area's index, not its name. Any removal or reordering of areas must
            ' renumber Compx to match, as Button10 does.
            Compx(selxx) = ComboBox4.SelectedIndex
            Rempoint = ComboBox4.SelectedIndex

            Dim Listx As Integer

            ' Listx keeps the row count from before Clear, because the rebuild loop still needs it
            ' once the ListView is empty.
            Listx = ListView1.Items.Count
            ListView1.Items.Clear()
            ItemTotal = 0
            While ItemTotal <> Listx

                Dim itm As ListViewItem = ListView1.Items.Add(Item(ItemTotal))

                ' Each rebuilt row shows Defmark in the mark column, with 5 shown as N.
                If Defmark = 5 Then
                    itm.SubItems.Add("N")
                Else
                    itm.SubItems.Add(Defmark)

                End If
                ' A comment of "#ERROR 448#" or an area index of 11 leaves the area column blank.
                ' Otherwise the name is looked up through Compx into Comp.
                If Comment(ItemTotal) = "#ERROR 448#" Then
                    itm.SubItems.Add("")
                Else
                    If Compx(ItemTotal) = 11 Then

                        itm.SubItems.Add("")
                    Else
                        itm.SubItems.Add(Comp(Compx(ItemTotal)))

                    End If

                End If


                ItemTotal = ItemTotal + 1
            End While
            ItemTotal = 0
            ' Resetting Selected means only the first selection change after Selected is set to 1
            ' assigns an area; later changes only move Rempoint.
            Selected = 0
        Else
            Rempoint = ComboBox4.SelectedIndex
        End If

    End Sub

    Private Sub Form3_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate

    End Sub
    ''' <summary>
    ''' Totals marks per competency area and then shows Form9. It clears ten sets of per-area
    ''' counters, then adds each element into the slot given by its Compx.
    ''' </summary>
    Private Sub AnalysisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnalysisToolStripMenuItem.Click
        Dim x As Integer
        x = 0
        While x <> 10
            Compi(x) = 0
            Countcomp(x) = 0
            Possscore(x) = 0
            Incomplete(x) = 0
            Totalcomp(x) = 0
            x = x + 1
        End While
        Dim y As Integer
        x = 0
        y = 0
        While y <> ListView1.Items.Count

            ' Elements whose Compx is outside 0-9, such as 10 for no area, match no case and are
            ' left out of the totals.
            Select Case Compx(y)
                ' x stays 0, so x + k is simply area k. A mark of 5 counts as incomplete and adds
                ' nothing. Any other mark is added to Compi and raises Possscore by 4 per marked
                ' element. For area 2 with marks 3, 4 and 5, the result is Compi 7, Countcomp 2,
                ' Possscore 8, Incomplete 1 and Totalcomp 3.
                Case 0
                    If Mark(y) = 5 Then
                        Compi(x) = Compi(x) + 0
                        Incomplete(x) = Incomplete(x) + 1
                    Else
                        Compi(x) = Compi(x) + Mark(y)
                        Countcomp(x) = Countcomp(x) + 1
                        Possscore(x) = Countcomp(x) * 4
                    End If

                    ' Totalcomp counts every element in the area, whether marked or incomplete.
                    Totalcomp(0) = Totalcomp(0) + 1

                ' Cases 1 to 9 repeat case 0, each for its own slot.
                Case 1
                    If Mark(y) = 5 Then
                        Compi(x + 1) = Compi(x + 1) + 0

                        Incomplete(x + 1) = Incomplete(x + 1) + 1
                    Else
                        Compi(x + 1) = Compi(x + 1) + Mark(y)
                        Countcomp(x + 1) = Countcomp(x + 1) + 1
                        Possscore(x + 1) = Countcomp(x + 1) * 4
                    End If
                    Totalcomp(1) = Totalcomp(1) + 1
                Case 2
                    If Mark(y) = 5 Then
                        Compi(x + 2) = Compi(x + 2) + 0

                        Incomplete(x + 2) = Incomplete(x + 2) + 1
                    Else
                        Compi(x + 2) = Compi(x + 2) + Mark(y)
                        Countcomp(x + 2) = Countcomp(x + 2) + 1
                        Possscore(x + 2) = Countcomp(x + 2) * 4
                    End If
                    Totalcomp(2) = Totalcomp(2) + 1
                Case 3
                    If Mark(y) = 5 Then
                        Compi(x + 3) = Compi(x + 3) + 0

                        Incomplete(x + 3) = Incomplete(x + 3) + 1
                    Else
                        Compi(x + 3) = Compi(x + 3) + Mark(y)
                        Countcomp(x + 3) = Countcomp(x + 3) + 1
                        Possscore(x + 3) = Countcomp(x + 3) * 4
                    End If
                    Totalcomp(3) = Totalcomp(3) + 1
                Case 4
                    If Mark(y) = 5 Then
                        Compi(x + 4) = Compi(x + 4) + 0

                        Incomplete(x + 4) = Incomplete(x + 4) + 1
                    Else
                        Compi(x + 4) = Compi(x + 4) + Mark(y)
                        Countcomp(x + 4) = Countcomp(x + 4) + 1
                        Possscore(x + 4) = Countcomp(x + 4) * 4
                    End If
                    Totalcomp(4) = Totalcomp(4) + 1

                Case 5
                    If Mark(y) = 5 Then
                        Compi(x + 5) = Compi(x + 5) + 0

                        Incomplete(x + 5) = Incomplete(x + 5) + 1
                    Else
                        Compi(x + 5) = Compi(x + 5) + Mark(y)
                        Countcomp(x + 5) = Countcomp(x + 5) + 1
                        Possscore(x + 5) = Countcomp(x + 5) * 4
                    End If

                    Totalcomp(5) = Totalcomp(5) + 1
                Case 6
                    If Mark(y) = 5 Then
                        Compi(x + 6) = Compi(x + 6) + 0

                        Incomplete(x + 6) = Incomplete(x + 6) + 1
                    Else
                        Compi(x + 6) = Compi(x + 6) + Mark(y)
                        Countcomp(x + 6) = Countcomp(x + 6) + 1
                        Possscore(x + 6) = Countcomp(x + 6) * 4
                    End If
                    Totalcomp(6) = Totalcomp(6) + 1

                Case 7

                    If Mark(y) = 5 Then
                        Compi(x + 7) = Compi(x + 7) + 0

                        Incomplete(x + 7) = Incomplete(x + 7) + 1
                    Else
                        Compi(x + 7) = Compi(x + 7) + Mark(y)
                        Countcomp(x + 7) = Countcomp(x + 7) + 1
                        Possscore(x + 7) = Countcomp(x + 7) * 4
                    End If
                    Totalcomp(7) = Totalcomp(7) + 1
                Case 8

                    If Mark(y) = 5 Then
                        Compi(x + 8) = Compi(x + 8) + 0

                        Incomplete(x + 8) = Incomplete(x + 8) + 1
                    Else
                        Compi(x + 8) = Compi(x + 8) + Mark(y)
                        Countcomp(x + 8) = Countcomp(x + 8) + 1
                        Possscore(x + 8) = Countcomp(x + 8) * 4
                    End If
                    Totalcomp(8) = Totalcomp(8) + 1

                Case 9

                    If Mark(y) = 5 Then
                        Compi(x + 9) = Compi(x + 9) + 0

                        Incomplete(x + 9) = Incomplete(x + 9) + 1
                    Else
                        Compi(x + 9) = Compi(x + 9) + Mark(y)
                        Countcomp(x + 9) = Countcomp(x + 9) + 1
                        Possscore(x + 9) = Countcomp(x + 9) * 4
                    End If
                    Totalcomp(9) = Totalcomp(9) + 1


            End Select

            y = y + 1

        End While
        ' Form9 is shown only after all counters are filled.
        My.Forms.Form9.Show()
    End Sub


    ''' <summary>
    ''' Loads a saved form into the shared fields and arrays, and also sets Label18 from Misc. It
    ''' reads values in the exact order Button8 writes them. It fills the arrays but does not
    ''' rebuild ListView1.
    ''' </summary>
    Private Sub NewOpenToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim Current As Integer
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Form Files|*.fof"
            .FileName = ""


        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then


            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)

            ' Countitem and Countitem4 come from the header and set how many element records and
            ' area names follow.
            Input(1, Countitem)
            Input(1, Namex)
            Input(1, Title)
            Input(1, Datecheck)
            Input(1, Defmark)
            Input(1, Other)
            Input(1, Trainer)
            Input(1, ArnNumber1)
            Input(1, ArnNumber2)
            Input(1, ArnNumber3)
            Input(1, Seat)
            Input(1, Result)
            Input(1, Mark1)
            Input(1, Mark2)
            Input(1, Mark3)
            Input(1, Mark4)
            Input(1, Mark5)
            Input(1, Morecomments)
            Input(1, Misc)
            Input(1, Countitem4)

            ' A Misc of "#ERROR 448#" is treated as no value, so the label falls back to the text
            ' Misc.
            If Misc = "#ERROR 448#" Then
                Label18.Text = "Misc"
            Else
                Label18.Text = Misc

            End If


            Current = 0
            ' Each element is stored as four consecutive values: name, mark, comment and area
            ' index.
            While Current <> Countitem
                Input(1, Item(Current))
                Input(1, Mark(Current))
                Input(1, Comment(Current))
                Input(1, Compx(Current))


                Current = Current + 1
            End While
            Current = 0
            Dim Current9 As Integer
            Current9 = 0
            ' ComboBox4 is cleared first, so area names from the file replace the existing ones
            ' rather than adding to them.
            ComboBox4.Items.Clear()
            While Current9 <> Countitem4

                Input(1, Comp(Current9))
                ComboBox4.Items.Add(Comp(Current9))
                Current9 = Current9 + 1
            End While
            Current9 = 0


            FileClose()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Saves the form. It copies control values into the shared fields and refreshes Comp from
    ''' ComboBox4. It then writes header, elements and area names with Write, whose delimited output
    ''' Input reads back in the same order.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click

        ' showing Save File Dialog to the user
        Dim Current8 As Integer
        Dim Current As Integer
        With SaveFileDialog1
            .Title = "Save To File"
            .Filter = "Form Files|*.fof"
            .OverwritePrompt = True
            ' The suggested file name is the candidate name and the title joined by two spaces.
            .FileName = TextBox4.Text & "  " & TextBox3.Text
        End With
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


            ' opening file for writing
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write)
            Namex = TextBox4.Text
            Title = TextBox3.Text
            ' Val turns the default-mark text into a number; text that does not begin with digits
            ' gives 0.
            Defmark = Val(ComboBox1.Text)
            Trainer = TextBox7.Text
            Other = TextBox6.Text
            ArnNumber1 = TextBox2.Text
            ArnNumber2 = TextBox8.Text
            ArnNumber3 = TextBox9.Text
            ' Countitem is written first so loaders know how many element records follow. It
            ' equals the ListView row count used by the element loop below.
            Countitem = ListView1.Items.Count
            Countitem4 = ComboBox4.Items.Count
            Datecheck = DateTimePicker1.Value
            Seat = TextBox17.Text
            Mark1 = TextBox11.Text
            Mark2 = TextBox12.Text
            Mark3 = TextBox13.Text
            Mark4 = TextBox14.Text
            Mark5 = TextBox15.Text
            Result = TextBox10.Text
            Morecomments = TextBox16.Text
            Current8 = 0

            ' Comp is refreshed from ComboBox4 so the saved names follow the same order that Compx
            ' indexes.
            While Current8 <> Countitem4
                Comp(Current8) = ComboBox4.Items.Item(Current8)
                Current8 = Current8 + 1
            End While
            Current8 = 0

            ' writing data to file
            Write(1, Countitem)
            Write(1, Namex)
            Write(1, Title)
            Write(1, Datecheck)
            Write(1, Defmark)
            Write(1, Other)
            Write(1, Trainer)
            Write(1, ArnNumber1)
            Write(1, ArnNumber2)
            Write(1, ArnNumber3)
            Write(1, Seat)
            Write(1, Result)
            Write(1, Mark1)
            Write(1, Mark2)
            Write(1, Mark3)
            Write(1, Mark4)
            Write(1, Mark5)
            Write(1, Morecomments)
            ' Misc is written as currently held, since no control is read into it here.
            Write(1, Misc)
            Write(1, Countitem4)

            ' When the candidate name box is empty, every element's mark is reset to Defmark
            ' before writing. The file then keeps the element list with default marks only.
            If TextBox4.Text = "" Then
                While Current <> Countitem
                    Mark(Current) = Defmark
                    Current = Current + 1
                End While
            Else

            End If


            Current = 0
            While Current <> ListView1.Items.Count

                ' Same four values per element, in the order both load loops read them.
                Write(1, Item(Current))
                Write(1, Mark(Current))
                Write(1, Comment(Current))
                Write(1, Compx(Current))
                Current = Current + 1
            End While
            Current = 0
            Current8 = 0

            While Current8 <> Countitem4
                Write(1, Comp(Current8))

                Current8 = Current8 + 1
            End While
            Current8 = 0

            ' closing file
            FileClose()

        Else
        End If
    End Sub

    ''' <summary>
    ''' Loads a form file the same way as the menu handler, but leaves Label18 unchanged. Fields are
    ''' read in Button8's write order, and ComboBox4 is refilled from the stored area names.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim Current As Integer
        Dim Current2 As Integer
        ' showing Open File Dialog to the user
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Form Files|*.fof"
            .FileName = ""

        End With
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then


            ' opening file to read from
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)

            ' reading data from file
            Input(1, Countitem)
            Input(1, Namex)
            Input(1, Title)
            Input(1, Datecheck)
            Input(1, Defmark)
            Input(1, Other)
            Input(1, Trainer)
            Input(1, ArnNumber1)
            Input(1, ArnNumber2)
            Input(1, ArnNumber3)
            Input(1, Seat)
            Input(1, Result)
            Input(1, Mark1)
            Input(1, Mark2)
            Input(1, Mark3)
            Input(1, Mark4)
            Input(1, Mark5)
            Input(1, Morecomments)
            Input(1, Misc)
            Input(1, Countitem4)


            Current = 0
            ' Countitem, read first, decides how many four-value element records are consumed
            ' before the area names begin.
            While Current <> Countitem
                Input(1, Item(Current))
                Input(1, Mark(Current))
                Input(1, Comment(Current))
                Input(1, Compx(Current))

                Current = Current + 1
            End While
            Current = 0
            Current2 = 0
            ' Loaded area names replace those in ComboBox4, and Comp gets the same order.
            ComboBox4.Items.Clear()
            While Current2 <> Countitem4

                Input(1, Comp(Current2))
                ComboBox4.Items.Add(Comp(Current2))

                Current2 = Current2 + 1
            End While
            Current2 = 0



            ' closing file
            FileClose()
            ' closing file
            FileClose()

        End If
    End Sub

    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged

    End Sub


    Private Sub Form3_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

    End Sub

    ''' <summary>
    ''' Pressing Enter adds TextBox1's text as a new element. It creates a ListView row showing
    ''' Defmark, adds the same text to ListBox1 and the ComboBox1 text to ListBox2, and stores the
    ''' name in Item. Empty text shows a message and adds nothing.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TextBox1.Text = "" Then
                    MsgBox("An element needs to be entered", , "Element Entry")
                Else
                    ' create a new ListViewItem object
                    Dim itm As ListViewItem = ListView1.Items.Add(TextBox1.Text)

                    ' add subitems to the ListViewItem object
                    itm.SubItems.Add(Defmark)
                    ListBox1.Items.Add(TextBox1.Text)
                    ListBox2.Items.Add(ComboBox1.Text)

                    ' After Add, Count - 1 is the new row's index, so Item stays aligned with the
                    ' ListView rows.
                    Item(ListView1.Items.Count - 1) = TextBox1.Text

                    ' clear the text field
                    TextBox1.Text = ""
                End If

        End Select
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Enter in ComboBox3 adds an element just as in TextBox1, still taking the name from TextBox1.
    ''' </summary>
    Private Sub ComboBox3_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBox3.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                If TextBox1.Text = "" Then
                    MsgBox("An element needs to be entered", , "Element Entry")
                Else
                    ' create a new ListViewItem object
                    Dim itm As ListViewItem = ListView1.Items.Add(TextBox1.Text)

                    ' add subitems to the ListViewItem object
                    itm.SubItems.Add(Defmark)
                    ListBox1.Items.Add(TextBox1.Text)
                    ListBox2.Items.Add(ComboBox1.Text)

                    Item(ListView1.Items.Count - 1) = TextBox1.Text

                    ' clear the text field
                    TextBox1.Text = ""
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Removes the selected competency area after a Yes/No confirmation. It then shifts Comp down
    ''' and renumbers Compx so each element still points at the same area name.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim rx As String
        Dim Current As Integer
        Current = ComboBox4.SelectedIndex
        ' With nothing selected there is no area to remove.
        If Current = -1 Then Exit Sub

        rx = MsgBox("Confirm you want to remove the selected item?", MsgBoxStyle.YesNo, "Confirmation To Remove Item")
        Select Case rx
            Case vbYes
                ComboBox4.Items.RemoveAt(ComboBox4.SelectedIndex)
                ' Names above the removed index move down one place. With areas A, B, C, D and B
                ' removed, the count drops to 3 and Comp becomes A, C, D, with the old D still
                ' left in slot 3.
                While Current <> ComboBox4.Items.Count
                    Comp(Current) = Comp(Current + 1)
                    Current = Current + 1
                End While
                Current = 0
                Dim itm As ListViewItem
                ' Listx holds the row count from before Clear, so the rebuild loop knows how many
                ' elements to recreate from Item.
                Listx = ListView1.Items.Count
                ListView1.Items.Clear()
                ItemTotal = 0
                While ItemTotal <> Listx

                    itm = ListView1.Items.Add(Item(ItemTotal))

                    ' Each rebuilt row's mark column shows Defmark, with 5 shown as N, as in the
                    ' selection handler.
                    If Defmark = 5 Then
                        itm.SubItems.Add("N")
                    Else
                        itm.SubItems.Add(Defmark)

                    End If
                    If Comment(ItemTotal) = "#ERROR 448#" Then
                        itm.SubItems.Add("")
                    Else
                        ' Matching uses Rempoint, set by the last selection change, not the local
                        ' Current. Current was reset to 0 after the shift loop.
                        If Compx(ItemTotal) = Rempoint Then

                            itm.SubItems.Add("")
                            ' Elements that were in the removed area get 10, which marks them as
                            ' assigned to no area (as Insert does). The analysis ignores them, and
                            ' the list shows a blank for them.
                            Compx(ItemTotal) = 10

                        Else


                            ' Comp was shifted down one place, so higher area indexes are
                            ' decreased to keep pointing at the same name. For example, if area 2
                            ' is removed, an element in area 4 moves to 3, which now holds that
                            ' same name. The no-area value 10 stays as it is.
                            If Compx(ItemTotal) > Rempoint AndAlso Compx(ItemTotal) < 10 Then
                                Compx(ItemTotal) = Compx(ItemTotal) - 1
                                itm.SubItems.Add(Comp(Compx(ItemTotal)))

                            Else
                                itm.SubItems.Add(Comp(Compx(ItemTotal)))
                            End If
                        End If

                    End If

                    ItemTotal = ItemTotal + 1
                End While
                ItemTotal = 0

            ' Choosing No leaves areas, Comp and Compx unchanged.
            Case vbNo


        End Select


    End Sub

End Class
