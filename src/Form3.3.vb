Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads a saved form file and shows it read-only. The file is read in a fixed order on file
    ''' number 1: header fields, then Countitem records of four fields each, then Countitem4 Comp
    ''' strings. Editing controls are disabled, Analysis and Print are enabled, and Save is
    ''' disabled.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Form Files|*.cof"
            .FileName = ""
        End With
        ' J starts at 0 by default. It is used first to clear the arrays and then, reset to 0, as
        ' the index for the item records and the ListView rebuild.
        Dim J As Integer

        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            ' Input reads comma-delimited fields from file number 1. That number stays in use
            ' until FileClose at the end of the read or in the rejection branch.
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            AnalysisToolStripMenuItem.Enabled = True
            ListBox1.Enabled = False
            ListView1.Enabled = False
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox8.Enabled = False
            TextBox9.Enabled = False
            TextBox10.Enabled = False
            TextBox11.Enabled = False
            TextBox12.Enabled = False
            TextBox13.Enabled = False
            TextBox14.Enabled = False
            TextBox15.Enabled = False
            TextBox17.Enabled = False
            TextBox4.Enabled = False
            TextBox6.Enabled = False
            TextBox7.Enabled = False
            ComboBox2.Enabled = False
            DateTimePicker1.Enabled = False
            Button7.Visible = False
            TextBox18.Visible = False
            ComboBox4.Visible = False
            ' Clears slots 0 through 999 so that item, mark or comment text from a previously
            ' loaded form cannot show through when the new file has fewer items.
            While J <> 1000
                Item(J) = ""
                Mark(J) = 0
                Comment(J) = ""
                J = J + 1
            End While
            J = 0
            Countitem = 0
            Namex = ""
            Title = ""
            TextBox4.Text = ""
            TextBox3.Text = ""
            TextBox2.Text = ""
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListView1.Items.Clear()
            ' The order of these Input calls is the file's layout. Adding, removing or reordering
            ' one shifts every later field, including the counts used to size the item loops.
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
            ' Checks both counts before any loop indexes the arrays with them. A negative count,
            ' or one larger than an array, rejects the file. The counts are then reset to 0 so
            ' other handlers that loop to Countitem see an empty list.
            If Countitem < 0 OrElse Countitem > Item.Length OrElse Countitem > Mark.Length _
                OrElse Countitem > Comment.Length OrElse Countitem > Compx.Length _
                OrElse Countitem4 < 0 OrElse Countitem4 > Comp.Length Then
                FileClose()
                Countitem = 0
                Countitem4 = 0
                MsgBox("The selected file could not be read.", MsgBoxStyle.OkOnly, "Open File")
                Exit Sub
            End If
            PrintToolStripMenuItem.Enabled = True
            SaveToolStripMenuItem.Enabled = False
            ' The marker string "#ERROR 448#" is treated as no value, so the label falls back to
            ' the text "Misc" instead of showing the marker.
            If (Misc = "#ERROR 448#") Then
                Label18.Text = "Misc"
            Else
                Label18.Text = Misc
            End If
            Label18.Visible = True
            TextBox2.Text = ArnNumber1
            TextBox6.Text = Other
            TextBox8.Text = ArnNumber2
            TextBox7.Text = Trainer
            TextBox9.Text = ArnNumber3
            TextBox10.Text = Result
            TextBox11.Text = Mark1
            TextBox12.Text = Mark2
            TextBox13.Text = Mark3
            TextBox14.Text = Mark4
            TextBox15.Text = Mark5
            TextBox16.Text = Morecomments
            TextBox17.Text = Seat
            Label2.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label9.Visible = True
            Label10.Visible = True
            TextBox10.Visible = True
            TextBox17.Visible = True
            Label18.Visible = True
            TextBox4.Text = Namex
            TextBox3.Text = Title
            Label17.Visible = False
            ' Reads exactly Countitem records of item, mark, comment and Comp index. The item and
            ' mark are mirrored into ListBox1 and ListBox2 at the same row index, so the two lists
            ' stay parallel.
            While J <> Countitem
                Input(1, Item(J))
                Input(1, Mark(J))
                Input(1, Comment(J))
                Input(1, Compx(J))
                If Item(J) = "" Then
                    ListBox1.Items.Add("")
                Else
                    ListBox1.Items.Add(Item(J))
                End If
                ' A mark of 0 means unmarked and is shown as a blank row, which keeps ListBox2
                ' aligned with ListBox1.
                If Mark(J) = 0 Then
                    ListBox2.Items.Add("")
                Else
                    ListBox2.Items.Add(Mark(J))
                End If
                J = J + 1
            End While
            J = 0
            Dim K As Integer = 0
            ' The Comp strings follow all item records in the file, so this loop must run after
            ' the item loop. It uses its own counter K up to Countitem4.
            While K <> Countitem4
                Input(1, Comp(K))
                K = K + 1
            End While
            ' All data is now in the arrays, so the file is closed before the ListView is rebuilt
            ' from them.
            FileClose()
            While J <> Countitem
                Dim X As ListViewItem = ListView1.Items.Add(Item(J))
                ' TextBox4 holds the candidate name loaded from Namex. An empty name marks a blank
                ' template, so every row shows the default mark instead of its stored mark.
                If TextBox4.Text = "" Then
                    X.SubItems.Add(Defmark)
                Else
                    ' A stored mark of 5 is displayed as "N" rather than the number. The print
                    ' routine does not apply this mapping.
                    If Mark(J) = 5 Then
                        X.SubItems.Add("N")
                    Else
                        X.SubItems.Add(Mark(J))
                    End If
                End If
                ' A comment read as the "#ERROR 448#" marker is shown as an empty cell.
                If Comment(J) = "#ERROR 448#" Then
                    X.SubItems.Add("")
                Else
                    X.SubItems.Add(Comment(J))
                End If
                J = J + 1
            End While
            J = 0
            ComboBox3.Visible = False
            ComboBox1.Visible = False
            Button5.Visible = False
            TextBox5.Visible = False
            ElementsToolStripMenuItem.Enabled = False
            ' A non-empty title switches to the filled-in form layout: the element entry buttons
            ' are hidden and the candidate, trainer and ID fields are shown. The date is set to
            ' today here and may be replaced below.
            If Title <> "" Then
                Button1.Visible = False
                TextBox1.Visible = False
                Button2.Visible = False
                Button3.Visible = False
                Button4.Visible = False
                Label2.Visible = True
                TextBox4.Visible = True
                DateTimePicker1.Visible = True
                DateTimePicker1.Value = Today
                Label3.Visible = False
                TextBox2.Visible = True
                TextBox4.Visible = True
                TextBox6.Visible = True
                TextBox8.Visible = True
                TextBox7.Visible = True
                TextBox9.Visible = True
                Label2.Visible = True
                Label5.Visible = True
                Label6.Visible = True
                Label7.Visible = True
                Label9.Visible = True
                Label8.Visible = True
                Label4.Visible = True
                Label18.Visible = True
            End If
            ' Only a form with a candidate name gets the saved Datecheck date. Otherwise the
            ' picker keeps today's date set above, or stays as it was.
            If TextBox4.Text <> "" Then
                DateTimePicker1.Visible = True
                DateTimePicker1.Value = Datecheck
            End If
        Else
            ' Cancelling the dialog returns before any state is touched, so the current form
            ' remains loaded.
            Exit Sub
        End If
        ' Reached on every successful load, so the Misc label is always visible afterwards.
        Label18.Visible = True
    End Sub
    Private Sub ComboBox1_Leave(sender As Object, e As EventArgs) Handles ComboBox1.Leave
    End Sub

    ''' <summary>
    ''' Resets the form to an empty template in editing mode. Label3.Text is set to "Default Mark",
    ''' and ListView1_SelectedIndexChanged reads that text to decide whether rows show the default
    ''' mark and Comp text or per-item marks and comments.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        AnalysisToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = True
        PrintToolStripMenuItem.Enabled = False
        ElementsToolStripMenuItem.Enabled = True
        DateTimePicker1.Visible = False
        Label3.Text = "Default Mark"
        ListBox1.Enabled = True
        ListView1.Enabled = True
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox8.Enabled = True
        TextBox9.Enabled = True
        TextBox10.Enabled = True
        TextBox11.Enabled = True
        TextBox12.Enabled = True
        TextBox13.Enabled = True
        TextBox14.Enabled = True
        TextBox15.Enabled = True
        TextBox17.Enabled = True
        TextBox4.Enabled = True
        TextBox6.Enabled = True
        TextBox7.Enabled = True
        ComboBox2.Enabled = True
        DateTimePicker1.Enabled = True
        Button7.Visible = True
        Button10.Visible = True
        TextBox18.Visible = True
        ComboBox4.Visible = True
        Button7.Visible = True
        TextBox18.Visible = True
        ComboBox4.Visible = True
        Dim N As Integer
        ' Clears Item and Mark only for as many rows as ListBox1 currently holds. Comment and
        ' Compx are cleared below over all 1000 slots.
        While N <> ListBox1.Items.Count
            Item(N) = ""
            Mark(N) = 0
            N = N + 1
        End While
        N = 0
        N = 0
        While N <> 1000
            Compx(N) = 0
            Comment(N) = ""
            N = N + 1
        End While
        N = 0
        Dim JX As Integer = 0
        ' Comp and Compi are reset over their first 10 slots, and ComboBox4's list is emptied to
        ' match.
        While JX <> 10
            Comp(JX) = ""
            Compi(JX) = 0
            JX = JX + 1
        End While
        JX = 0
        ComboBox4.Items.Clear()
        Countitem = 0
        Countitem4 = 0
        Namex = ""
        Title = ""
        Trainer = ""
        Other = ""
        ArnNumber1 = ""
        ArnNumber2 = ""
        ArnNumber3 = ""
        Label18.Text = "Misc."
        Misc = "Misc"
        Seat = ""
        ComboBox2.Visible = False
        ComboBox2.Text = "Seat"
        Result = ""
        Mark1 = ""
        Mark2 = ""
        Mark3 = ""
        Mark4 = ""
        Mark5 = ""
        Morecomments = ""
        TextBox17.Text = ""
        TextBox1.Visible = True
        TextBox4.Text = ""
        TextBox3.Text = ""
        TextBox2.Text = ""
        TextBox2.Visible = False
        TextBox4.Visible = False
        TextBox6.Visible = False
        TextBox8.Visible = False
        TextBox7.Visible = False
        TextBox9.Visible = False
        TextBox11.Text = ""
        TextBox12.Text = ""
        TextBox13.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox2.Text = ""
        TextBox4.Text = ""
        TextBox6.Text = ""
        TextBox8.Text = ""
        TextBox7.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
        TextBox16.Text = ""
        ' pageno restarts at 1 so that the next print run begins on the first page.
        pageno = 1
        Label2.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label9.Visible = False
        Label8.Visible = False
        Label4.Visible = False
        Label10.Visible = False
        TextBox10.Visible = False
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListView1.Items.Clear()
        Button1.Visible = True
        Button2.Visible = True
        Button3.Visible = True
        Button4.Visible = True
        ' Delete, insert and replace stay disabled until a row is selected; the selection handler
        ' re-enables them.
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Label2.Visible = False
        TextBox4.Visible = False
        Datecheck = Today
        DateTimePicker1.Visible = False
        ComboBox1.Text = ""
        ComboBox1.Visible = True

        Label3.Visible = True
        TextBox17.Visible = False
        Label18.Visible = False
        Label17.Visible = True
    End Sub

    ''' <summary>
    ''' Deletes the row at selxx, the index stored by the selection handler, after an empty-list
    ''' check and a Yes/No confirmation. Any answer other than Yes cancels and disables the row
    ''' buttons.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("There are no elements listed to delete.", MsgBoxStyle.OkOnly, "No Element to Delete")
            ListView1.ForeColor = Color.Black
            Exit Sub
        End If
        Dim X As String
        X = MsgBox("Confirm you want to delete this element from the list?", MsgBoxStyle.YesNo, "Confirm Delete Element")
        If X <> vbYes Then
            Button2.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            ListView1.ForeColor = Color.Black
            Exit Sub
        End If
        Dim J As Integer
        J = selxx
        ' After RemoveAt, Items.Count is one less than before, so the loop below shifts array
        ' slots left up to the new count. For example, with 5 rows and selxx = 1 the new count is
        ' 4, and slots 2, 3 and 4 move into 1, 2 and 3.
        ListView1.Items.RemoveAt(selxx)
        While J <> ListView1.Items.Count
            Item(J) = Item(J + 1)
            Compx(J) = Compx(J + 1)
            Mark(J) = Mark(J + 1)
            Comment(J) = Comment(J + 1)
            J = J + 1
        End While
        J = 0
        ' Countitem follows the new row count, and the list is rebuilt from the shifted arrays so
        ' that displayed rows match the array indexes.
        Countitem = ListView1.Items.Count
        ListView1.Items.Clear()
        ListView1.ForeColor = Color.Black
        ' ItemTotal is a form-level field used here as the loop counter. It is reset to 0
        ' afterwards.
        ItemTotal = 0
        While ItemTotal <> Countitem
            Dim X1 As ListViewItem = ListView1.Items.Add(Item(ItemTotal))
            If TextBox4.Text = "" Then
                X1.SubItems.Add(Defmark)
            Else
                X1.SubItems.Add(Mark(ItemTotal))
            End If
            If Comment(ItemTotal) = "#ERROR 448#" Then
                X1.SubItems.Add("")
            Else
                ' In this rebuild the third column shows the Comp text selected by the row's Compx
                ' index, not the free-text Comment.
                X1.SubItems.Add(Comp(Compx(ItemTotal)))
            End If
            ItemTotal = ItemTotal + 1
        End While
        ItemTotal = 0
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        ListView1.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Replaces the selected element's text. An empty entry or a cancelled InputBox returns "" and
    ''' aborts. The new ListView row carries only the element text, and Mark and Comment are left
    ''' unchanged.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("An element needs to be entered first", MsgBoxStyle.OkOnly, "No Element to Change")
            Exit Sub
        End If
        Dim X As String
        X = InputBox("Enter replacement element", "", "")
        If X = "" Then
            Exit Sub
        End If
        Dim I As Integer
        I = selxx
        ListView1.Items.RemoveAt(I)
        ListView1.Items.Insert(I, X)
        Item(I) = X
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    ''' <summary>
    ''' Inserts a new element before the selected row and shifts the parallel arrays right to make
    ''' room, then rebuilds the list.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If ListView1.Items.Count = 0 Then
            MsgBox("An item needs to be entered first", MsgBoxStyle.OkOnly, "No Items Listed")
            ListView1.ForeColor = Color.Black
            Exit Sub
        End If
        Dim X As String
        Dim I As Integer
        I = selxx
        X = InputBox("Enter element to insert.", "Insert Element", "")
        If X = "" Then
            Exit Sub
        End If
        ListView1.Items.Insert(I, X)
        Dim J As Integer
        ' The loop starts at the new row count and copies each slot from the one before it, down
        ' to the insert point. For example, with 4 rows and selxx = 1 the count becomes 5, and
        ' slots 4 through 1 move into 5 through 2, freeing slot 1.
        J = ListView1.Items.Count
        While J <> I
            Item(J) = Item(J - 1)
            Compx(J) = Compx(J - 1)
            Mark(J) = Mark(J - 1)
            Comment(J) = Comment(J - 1)
            J = J - 1
        End While
        Item(I) = X
        ' Compx of 10 marks "no Comp text" for the new row; the rebuild below shows a blank cell
        ' for it. The row also starts with the default mark and an empty comment.
        Compx(I) = 10
        Mark(I) = Defmark
        Comment(I) = ""
        Countitem = ListView1.Items.Count
        ListView1.Items.Clear()
        ListView1.ForeColor = Color.Black
        J = 0
        While J <> Countitem
            Dim X1 As ListViewItem = ListView1.Items.Add(Item(J))
            If TextBox4.Text = "" Then
                X1.SubItems.Add(Defmark)
            Else
                X1.SubItems.Add(Mark(J))
            End If
            If Comment(J) = "#ERROR 448#" Then
                X1.SubItems.Add("")
            Else
                If Compx(J) = 10 Then
                    X1.SubItems.Add("")
                Else
                    X1.SubItems.Add(Comp(Compx(J)))
                End If
            End If
            J = J + 1
        End While
        J = 0
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Records the focused row in selxx and sets Selected to 1. It then rebuilds every row so only
    ''' the chosen element is drawn in blue, and enables the delete, insert and replace buttons.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        selxx = ListView1.FocusedItem.Index
        Selected = 1
        Dim L As Integer
        Countitem = ListView1.Items.Count
        ' The list is cleared and re-added from the arrays, so Countitem must be taken from the
        ' count before clearing.
        ListView1.Items.Clear()
        ListView1.ForeColor = Color.Black
        L = 0
        While L <> Countitem
            Dim X1 As ListViewItem = ListView1.Items.Add(Item(L))
            If L = selxx Then
                ' Without turning off UseItemStyleForSubItems, the blue ForeColor set on the first
                ' subitem would not be applied.
                X1.UseItemStyleForSubItems = False
                X1.SubItems.Item(0).ForeColor = Color.Blue
            End If
            ' Label3 reading "Default Mark" means template mode (see NewToolStripMenuItem_Click).
            ' Every row shows the default mark, with 5 shown as "N", plus the Comp text picked by
            ' Compx. A Compx of 11 shows a blank cell in this branch.
            If Label3.Text = "Default Mark" Then
                If Defmark = 5 Then
                    X1.SubItems.Add("N")
                Else
                    X1.SubItems.Add(Defmark)
                End If
                If Compx(L) = 11 Then
                    X1.SubItems.Add("")
                Else
                    X1.SubItems.Add(Comp(Compx(L)))
                End If
            Else
                ' In filled-in mode each row shows its own mark, with 5 as "N", and its free-text
                ' comment. The "#ERROR 448#" marker is blanked.
                If Mark(L) = 5 Then
                    X1.SubItems.Add("N")
                Else
                    X1.SubItems.Add(Mark(L))
                End If
                If Comment(L) = "#ERROR 448#" Then
                    X1.SubItems.Add("")
                Else
                    X1.SubItems.Add(Comment(L))
                End If

            End If

            L = L + 1
        End While
        L = 0
        Button4.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows ComboBox1 with empty text whenever the list is clicked.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click

        ComboBox1.Visible = True
        ComboBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Stores TextBox5's text as the comment of the selected row. It then rebuilds ListBox2's marks
    ''' and the ListView from the arrays and clears TextBox5 for the next entry.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Comment(selxx) = TextBox5.Text
        Dim J As Integer
        ListBox2.Items.Clear()
        Countitem = ListView1.Items.Count
        ListView1.Items.Clear()
        ' J starts at 0 by default. Marks of 0 become blank rows so that ListBox2 stays aligned
        ' with ListBox1.
        While J <> ListBox1.Items.Count
            If Mark(J) = 0 Then
                ListBox2.Items.Add("")
            Else
                ListBox2.Items.Add(Mark(J))
            End If
            J = J + 1
        End While
        J = 0
        While J <> Countitem
            Dim X1 As ListViewItem = ListView1.Items.Add(Item(J))
            X1.SubItems.Add(Mark(J))
            If Comment(J) = "#ERROR 448#" Then
                X1.SubItems.Add("")
            Else
                X1.SubItems.Add(Comment(J))
            End If
            J = J + 1
        End While
        J = 0
        TextBox5.Text = ""
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged

    End Sub

    ''' <summary>
    ''' Clears the entry, mark, comment and Compx arrays over 1000 slots. It then reads a six-field
    ''' unlock file from the public user folder, if one exists, to decide whether saving is allowed.
    ''' </summary>
    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim J As Integer
        While J <> 1000
            Entry(J) = ""
            Mark(J) = 0
            Comment(J) = ""
            J = J + 1
        End While
        J = 0
        Dim P As Integer = 0
        While P <> 1000
            Compx(P) = 0
            P = P + 1
        End While
        P = 0
        Dim JX As Integer = 0
        Dim Y As Boolean
        Y = My.Computer.FileSystem.FileExists("C:\Users\Public\Rep.plg")
        If Y = True Then
            FileOpen(1, "C:\Users\Public\Rep.plg", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            Input(1, Code1)
            Input(1, Code2)
            Input(1, Compname)
            Input(1, Todayx)
            Input(1, Receipt)
            Input(1, Unlockcount)
            FileClose()
            ' The form is unlocked only when the stored Compname equals this computer's name
            ' followed by Code1. The other fields are read to keep the file order but are not used
            ' here.
            If Compname = My.Computer.Name & Code1 Then
                Unlocked = "True"
            End If
        End If
        ' Unlocked is compared as the string "True". Save stays disabled when the file is missing
        ' or the names do not match.
        If Unlocked = "True" Then
            SaveToolStripMenuItem.Enabled = True
        Else
            SaveToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged

    End Sub

    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged

    End Sub

    ''' <summary>
    ''' Hides the additional-comments box and its close button; the MoreComments menu item shows
    ''' them again.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Button6.Visible = False
        TextBox16.Visible = False

    End Sub

    Private Sub MoreCommentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoreCommentsToolStripMenuItem.Click
        Button6.Visible = True
        TextBox16.Visible = True
    End Sub

    Private Sub PrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Prints one page of the form per call. _lineIndex and pageno are form-level fields that carry
    ''' the next row and the page number between calls. The last page resets them for the next print
    ''' job.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
        ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
        Handles PrintDocument1.PrintPage
        PageUnits(sender, e)
        Dim font6 As New Font("ariel", 8, FontStyle.Regular)
        Dim font4 As New Font("ariel", 14, FontStyle.Regular)
        Dim font5 As New Font("ariel", 12, FontStyle.Regular)
        Dim font3 As New Font("ariel", 10, FontStyle.Regular)
        Dim Y As Integer
        ' Builds the text of the mark and comment column for each row, indented with spaces. Rows
        ' whose comment is the "#ERROR 448#" marker get only the mark.
        Dim commenty(1000) As String
        While Y <> ListView1.Items.Count
            If Comment(Y) = "#ERROR 448#" Then
                commenty(Y) = "     " & Mark(Y)
            Else
                commenty(Y) = "     " & Mark(Y) & "       " & Comment(Y)
            End If
            Y = Y + 1
        End While
        Y = 1
        ' Longest is the character length of the longest element. The Mark column is placed
        ' Longest * 7 units to the right, for example 30 + 20 * 7 = 170 for a 20-character
        ' element.
        Longest = Len(Item(0))
        While Y < ListView1.Items.Count
            If Len((Item(Y))) > Longest Then
                Longest = Len((Item(Y)))
            End If
            Y = Y + 1
        End While
        Y = 0
        Dim X, Y1 As Integer
        X = 30
        Y1 = 30

        e.Graphics.DrawString(Title, font5, Brushes.Black, X, Y1)
        X = X + 400
        e.Graphics.DrawString(" Date Completed: " & Datecheck, font5, Brushes.Black, X, Y1)

        X = 30

        Y1 = Y1 + 30
        e.Graphics.DrawString("Candidate: ", font5, Brushes.Black, X, Y1)
        X = 30

        Y1 = Y1 + 20
        e.Graphics.DrawString(Namex, font5, Brushes.Black, X, Y1)
        X = X + 200
        e.Graphics.DrawString("ID " + ArnNumber1, font5, Brushes.Black, X, Y1)
        X = 30
        Y1 = Y1 + 30
        ' The second trainee block, with its ID, is drawn only when Other is not empty. Otherwise
        ' the trainer block moves up into its place.
        If Other <> "" Then
            e.Graphics.DrawString("Other Trainee:", font5, Brushes.Black, X, Y1)
            Y1 = Y1 + 20
            e.Graphics.DrawString(Other, font5, Brushes.Black, X, Y1)
            X = X + 200
            e.Graphics.DrawString("ID " + ArnNumber2, font5, Brushes.Black, X, Y1)
            X = 30
            Y1 = Y1 + 30
        End If
        e.Graphics.DrawString("Trainer:", font5, Brushes.Black, X, Y1)
        Y1 = Y1 + 20
        e.Graphics.DrawString(Trainer, font5, Brushes.Black, X, Y1)
        X = X + 200
        e.Graphics.DrawString("ID " + ArnNumber3, font5, Brushes.Black, X, Y1)
        X = 30
        Y1 = Y1 + 30

        e.Graphics.DrawString(Misc + ": ", font5, Brushes.Black, X, Y1)


        Y1 = Y1 + 20
        X = 30
        e.Graphics.DrawString(Seat, font5, Brushes.Black, X, Y1)
        Y1 = Y1 + 30
        X = 30
        e.Graphics.DrawString("Result: ", font5, Brushes.Black, X, Y1)
        X = X + 60
        e.Graphics.DrawString(Result, font5, Brushes.Black, X, Y1)
        X = X + 200
        e.Graphics.DrawString("Candidate signature:", font5, Brushes.Black, X, Y1)
        X = X + 350

        e.Graphics.DrawString("Trainer signature:", font5, Brushes.Black, X, Y1)
        X = 30
        Y1 = Y1 + 40
        e.Graphics.DrawString("Element", font5, Brushes.Black, X, Y1)
        X = X + Longest * 7
        e.Graphics.DrawString("Mark", font5, Brushes.Black, X, Y1)
        X = X + 50
        e.Graphics.DrawString("Comment", font5, Brushes.Black, X, Y1)
        Y1 = Y1 + 30
        X = 30
        ' Thirty rows fit on a page, so 65 rows give Math.Ceiling(65 / 30) = 3 pages.
        Pages = Math.Ceiling(ListView1.Items.Count / 30)
        If ListView1.Items.Count > 30 Then
            e.HasMorePages = True
        End If

        ' On each page before the last, this prints rows up to pageno * 30 and advances pageno.
        ' For example, page 1 prints rows 0 to 29 and page 2 prints rows 30 to 59.
        If pageno < Pages Then
            While _lineIndex <> pageno * 30
                e.Graphics.DrawString(Item(_lineIndex).ToString, font3, Brushes.Black, X, Y1)
                Y = Y + 1
                X = X + Longest * 7
                e.Graphics.DrawString(commenty(_lineIndex).ToString, font3, Brushes.Black, X, Y1)

                X = 30
                Y1 = Y1 + 15
                _lineIndex = _lineIndex + 1
            End While
            pageno = pageno + 1
            e.HasMorePages = True
        Else
            ' The last page prints the remaining rows. It then resets _lineIndex, pageno, Pages
            ' and Longest so that a later print run starts from row 0 on page 1.
            While _lineIndex <> ListView1.Items.Count
                e.Graphics.DrawString(Item(_lineIndex).ToString, font3, Brushes.Black, X, Y1)
                Y = Y + 1
                X = X + Longest * 7
                e.Graphics.DrawString(commenty(_lineIndex).ToString, font3, Brushes.Black, X, Y1)
                X = 30
                Y1 = Y1 + 15
                _lineIndex = _lineIndex + 1
            End While
            _lineIndex = 0
            pageno = 1
            Pages = 0
            e.HasMorePages = True
            Longest = 0
        End If
        ' This assignment decides whether another page follows and overrides the earlier
        ' HasMorePages settings. With 3 pages, pageno is 2 after page 1, so 2 <= 3 continues
        ' printing. After the last page, pageno 1 against Pages 0 stops it.
        e.HasMorePages = pageno <= Pages

    End Sub


    ''' <summary>
    ''' Seeds the print dialog with the document's current printer settings so the last choice is
    ''' preselected. It then prints PrintDocument3 in landscape if the user confirms.
    ''' </summary>
    Private Sub FormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormToolStripMenuItem.Click
        PrintDialog1.PrinterSettings = PrintDocument3.PrinterSettings
        If (PrintDialog1.ShowDialog() = DialogResult.OK) Then
            PrintDocument3.PrinterSettings = Me.PrintDialog1.PrinterSettings
            PrintDocument3.DefaultPageSettings.Landscape = True
            PrintDocument3.Print()
        End If
    End Sub


    ''' <summary>
    ''' Same flow as the form print, but for PrintDocument2 through PrintDialog2, also in landscape.
    ''' </summary>
    Private Sub AdditionalCommentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AdditionalCommentsToolStripMenuItem.Click
        PrintDialog2.PrinterSettings = PrintDocument2.PrinterSettings
        If (PrintDialog2.ShowDialog() = DialogResult.OK) Then
            PrintDocument2.PrinterSettings = Me.PrintDialog2.PrinterSettings
            PrintDocument2.DefaultPageSettings.Landscape = True
            PrintDocument2.Print()
        End If
    End Sub

End Class
