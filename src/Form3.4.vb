' Loads form records from sequential text files, lets the user edit or complete them, saves them
' as completed forms and prints a one-page summary. Every reader and the writer use file number 1
' and the same field order: a count, a fixed header, then the item records, then the comparison
' strings. The readers copy this into the class-level fields and arrays, and the UI is built from
' those. The save handler writes the same fields back, and the print handler draws from them.
' Because of this, any change to the write order has to be matched in both open handlers.
Imports System.Drawing.Printing

Partial Public Class Form3
    Inherits Form

    ''' <summary>
    ''' Draws the whole summary on one page from the shared fields. PageUnits runs first, so
    ''' whatever it sets on the graphics applies to every DrawString below. HasMorePages is never
    ''' set, so only this single page is printed.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument2.PrintPage
        PageUnits(sender, e)
        Dim printFont As New Font("ariel", 8, FontStyle.Regular)
        Dim printFont1 As New Font("ariel", 14, FontStyle.Regular)
        Dim printFont2 As New Font("ariel", 12, FontStyle.Regular)
        Dim printFont3 As New Font("ariel", 10, FontStyle.Regular)
        ' intRight and intDown act as a drawing cursor. Most rows step down 30, but the trainer
        ' name sits only 15 below its label. Traced: title at y=30, date at 60, name and ARN at
        ' 90, "Trainer" at 120, trainer name at 135, "Additional Comments" at 165, and the
        ' comments box starts at 195.
        Dim intRight As Integer = 30
        Dim intDown As Integer = 30
        e.Graphics.DrawString(Title, printFont3, Brushes.Black, intRight, intDown)
        intDown = intDown + 30
        e.Graphics.DrawString(" Date Completed: " & Datecheck, printFont2, Brushes.Black, intRight, intDown)
        intDown = intDown + 30
        intRight = 30
        e.Graphics.DrawString(Namex, printFont3, Brushes.Black, intRight, intDown)
        intRight = intRight + 200
        e.Graphics.DrawString("ARN " + ArnNumber1, printFont3, Brushes.Black, intRight, intDown)
        intRight = 30
        intDown = intDown + 30
        e.Graphics.DrawString("Trainer", printFont3, Brushes.Black, intRight, intDown)
        intDown = intDown + 15
        e.Graphics.DrawString(Trainer, printFont3, Brushes.Black, intRight, intDown)
        intRight = intRight + 200
        e.Graphics.DrawString("ARN " + ArnNumber3, printFont3, Brushes.Black, intRight, intDown)
        intDown = intDown + 30
        intRight = 30
        e.Graphics.DrawString("Additional Comments", printFont3, Brushes.Black, intRight, intDown)
        intDown = intDown + 30
        ' Drawing into a 750 by 1000 rectangle makes DrawString wrap Morecomments at the box
        ' width. Text that does not fit in the box height is cut off, not carried to another page.
        Dim printArea As New RectangleF(intRight, intDown, 750, 1000)
        Dim printStringFormat As New StringFormat()
        printStringFormat.LineAlignment = StringAlignment.Near
        printStringFormat.Alignment = StringAlignment.Near
        e.Graphics.DrawString(Morecomments, printFont3, Brushes.Black, printArea, printStringFormat)
        ' The fonts and the format are created on every PrintPage call, so they are disposed here
        ' once drawing has finished.
        printFont.Dispose()
        printFont1.Dispose()
        printFont2.Dispose()
        printFont3.Dispose()
        printStringFormat.Dispose()
    End Sub
    ''' <summary>
    ''' The two layout menu items only switch ListView1 between two fixed heights, 480 and 755.
    ''' </summary>
    Private Sub LaptopFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaptopFormatToolStripMenuItem.Click
        ListView1.Height = 480
    End Sub
    Private Sub DesktopFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesktopFormatToolStripMenuItem.Click
        ListView1.Height = 755
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads an element list file with this layout: a count, then that many element strings, then a
    ''' title. The elements fill ComboBox3. Title is overwritten by the value in this file, so a
    ''' later printout uses this title.
    ''' </summary>
    Private Sub ImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportToolStripMenuItem.Click
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Element Files|*.ele"
            .FileName = ""
        End With
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' File number 1 is shared by every handler here. It must be closed before another
            ' handler opens it again, which FileClose below does on this path.
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
            ComboBox3.Items.Clear()
            Input(1, Listcount)
            Dim numbery As Integer
            numbery = 0
            ' With a count of 0 the loop body never runs, and the next Input reads the title
            ' straight after the count.
            Do Until numbery = Listcount
                Input(1, Elements(numbery))
                ComboBox3.Items.Add(Elements(numbery))
                numbery = numbery + 1
            Loop
            numbery = 0
            Input(1, Title)
            ' FileClose with no arguments closes every file opened with FileOpen, not just number
            ' 1.
            FileClose()
            ComboBox3.Visible = True
            ComboBox3.Text = "Choose Element"
        Else
        End If
    End Sub
    Private Sub ElementsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ElementsToolStripMenuItem.Click
    End Sub
    Private Sub ExportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToolStripMenuItem.Click
        ComboBox3.Visible = False
    End Sub
    Private Sub CreateEditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateEditToolStripMenuItem.Click
        Form6.Show()
    End Sub
    ''' <summary>
    ''' Choosing an element copies its text into TextBox1.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        'For select item dropdown
        TextBox1.Text = ComboBox3.SelectedItem
    End Sub
    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
    End Sub
    Private Sub Form3_CursorChanged(sender As Object, e As EventArgs) Handles Me.CursorChanged

    End Sub
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        ' InputBox returns an empty string when cancelled, which leaves the label blank. Misc is
        ' also written into the saved header as the label text.
        Misc = InputBox("Enter label name", "Label", "")
        Label18.Text = Misc
    End Sub
    ''' <summary>
    ''' Opens a form template for editing. It enables the entry controls and shows the editing
    ''' buttons and ComboBox4, and hides most completion fields. It then reads the header, item
    ''' records and comparison list, and rebuilds ListBox1, ListBox2 and ListView1 from them.
    ''' </summary>
    Private Sub EditFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditFormToolStripMenuItem.Click
        ' To open a form file for editing
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Form Files|*.fof"
            .FileName = ""
        End With
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
            'retrive form base date from file
            ListBox1.Enabled = True  'allow changes for this form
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
            TextBox18.Visible = True
            ComboBox4.Visible = True
            ElementsToolStripMenuItem.Enabled = True
            DateTimePicker1.Visible = False
            Label2.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label9.Visible = False
            Label8.Visible = False
            Label4.Visible = False
            Label10.Visible = False
            TextBox10.Visible = False
            ' retrive base data to edit
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListView1.Items.Clear()
            Button1.Visible = True
            Button2.Visible = True
            Button3.Visible = True
            Button4.Visible = True
            Label2.Visible = False
            TextBox4.Visible = False
            ' Datecheck is replaced again when the header is read below.
            Datecheck = Today
            DateTimePicker1.Visible = False
            ComboBox1.Text = ""
            ComboBox1.Visible = True
            Label3.Visible = True
            TextBox17.Visible = False
            Label18.Visible = False
            Label17.Visible = True
            Label3.Text = "Default Mark"
            Button7.Visible = True
            Button10.Visible = True
            TextBox18.Visible = True
            ComboBox4.Visible = True
            'resets Dims and Arrays
            Dim num As Integer
            Do While num <> ListBox1.Items.Count
                Item(num) = ""
                Mark(num) = 0
                Comment(num) = ""
                num = num + 1
            Loop
            num = 0
            Countitem = 0
            Namex = ""
            Title = ""
            TextBox4.Text = ""
            TextBox3.Text = ""
            TextBox2.Text = ""
            ' clear screen
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListView1.Items.Clear()
            'inputs from file to form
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
            ' The text "#ERROR 448#" is treated as no saved label name, so the label falls back to
            ' "Misc".
            If Misc = "#ERROR 448#" Then Label18.Text = "Misc" Else Label18.Text = Misc
            ' save event
            PrintToolStripMenuItem.Enabled = False
            SaveToolStripMenuItem.Enabled = True
            TextBox2.Text = ArnNumber1 'transfer data from file to entry boxes (to the user)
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
            ' set boxes to hidden except heading data
            Label2.Visible = False  'set invisible those entries from the previous screen and transfer data from File to Screen
            Label5.Visible = False
            Label10.Visible = False
            TextBox10.Visible = False
            TextBox17.Visible = False
            TextBox4.Text = Namex
            TextBox3.Text = Title
            Label17.Visible = True
            ' Each item record is four fields: item text, mark, comment and comparison index. For
            ' example, Countitem = 3 consumes 12 fields before the comparison strings. A mark of 0
            ' is shown as a blank row in ListBox2 so that the two list boxes stay aligned.
            Do Until num = Countitem  'Introduce data from form file to Form Screen
                Input(1, Item(num))
                Input(1, Mark(num))
                Input(1, Comment(num))
                Input(1, Compx(num))
                If Item(num) = "" Then
                    ListBox1.Items.Add("")
                Else
                    ListBox1.Items.Add((Item(num)))
                End If
                If Mark(num) = 0 Then
                    ListBox2.Items.Add("")
                Else
                    ListBox2.Items.Add((Mark(num)))
                End If
                num = num + 1
            Loop
            num = 0
            Dim numz As Integer
            ComboBox4.Items.Clear()
            ' The comparison strings come after all item records. They are read into Comp and also
            ' listed in ComboBox4, whose position order matches the indexes stored in Compx.
            Do Until numz = Countitem4
                Input(1, Comp(numz))
                ComboBox4.Items.Add(Comp(numz))
                numz = numz + 1
            Loop
            numz = 0
            ' The file is closed here because everything the ListView needs is already in the
            ' arrays.
            FileClose()
            ' num was reset to 0 above, so this second pass walks the same items again. The mark
            ' column shows Defmark when there is no name in TextBox4 and the stored mark
            ' otherwise.
            Do Until num = Countitem  'Introduce data from form file to Form box ListView1
                Dim row8 As ListViewItem
                row8 = ListView1.Items.Add(Item(num))
                If TextBox4.Text = "" Then   'used when opening BLANK form
                    row8.SubItems.Add(Defmark)
                Else
                    row8.SubItems.Add(Mark(num))    'uses when opening Save Complete Form file
                End If
                If Comment(num) = "#ERROR 448#" Then
                    row8.SubItems.Add("")   'FOR BLANK FORMS, COMMENT ARRAY GIVES "#ERROR 448#" VALUE
                Else
                    ' Compx(num) is an index into Comp. For example, Compx(num) = 2 shows the
                    ' third comparison string, not the raw comment text.
                    row8.SubItems.Add((Comp(Compx(num))))
                End If
                num = num + 1
            Loop
            num = 0
            ' The date picker is only shown, and given the saved date, when a name was loaded.
            If TextBox4.Text <> "" Then
                DateTimePicker1.Visible = True
                DateTimePicker1.Value = Datecheck
            End If
            TextBox6.Visible = False
            TextBox7.Visible = False
            TextBox2.Visible = False
            TextBox8.Visible = False
            TextBox9.Visible = False
            TextBox1.Visible = True
            TextBox5.Visible = False
            Button5.Visible = False
            ' TextBox19 starts with the first comparison string.
            TextBox19.Text = Comp(0)
        Else    'open file dialogue cancelled
        End If
    End Sub
    ''' <summary>
    ''' Saves the current form as a completed form file after a Yes/No confirmation. The on-screen
    ''' entries are copied into the shared fields first, and then the fixed header, the item records
    ''' and the comparison strings are written in the order the open handlers read them.
    ''' </summary>
    Private Sub SaveCompletedFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveCompletedFormToolStripMenuItem.Click
        Dim answer As String = MsgBox("Confirm you want to save all these entries on this form, it will not be possible to make any changes to this form when opened again.", MsgBoxStyle.YesNo, "Confirm Entries Are All Complete And Correct")
        Dim num As Integer
        If answer = MsgBoxResult.Yes Then
            With SaveFileDialog1  'Save Completed Form
                .Title = "Save To File"
                .Filter = "Form Files|*.cof"
                .OverwritePrompt = True
                ' The suggested file name is the name and the title joined by two spaces.
                .FileName = TextBox4.Text + "  " + TextBox3.Text
            End With
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write)
                'transfer variables and array items to relevant variables for Form Files
                Namex = TextBox4.Text
                Title = TextBox3.Text
                ' Val gives 0 when the combo text does not start with a number.
                Defmark = Val(ComboBox1.Text)
                Trainer = TextBox7.Text
                Other = TextBox6.Text
                ArnNumber1 = TextBox2.Text
                ArnNumber2 = TextBox8.Text
                ArnNumber3 = TextBox9.Text
                ' The header count comes from ListView1, and the item loop below writes one record
                ' per ListView1 row. A reader reads back exactly this count.
                Countitem = ListView1.Items.Count
                Datecheck = DateTimePicker1.Value
                Seat = TextBox17.Text
                Mark1 = TextBox11.Text
                Mark2 = TextBox12.Text
                Mark3 = TextBox13.Text
                Mark4 = TextBox14.Text
                Mark5 = TextBox15.Text
                Result = TextBox10.Text
                Morecomments = TextBox16.Text
                'transfer to file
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
                Write(1, Misc)
                Write(1, Countitem4)
                ' When no name was entered, every mark is replaced by the default mark before
                ' writing. For example, Defmark = 3 with Countitem = 4 sets Mark(0) to Mark(3) to
                ' 3.
                If TextBox4.Text = "" Then
                    Do Until num = Countitem
                        Mark(num) = Defmark  'allocates the default mark to all marks if nothing entered, to marks array
                        num = num + 1
                    Loop
                End If
                num = 0
                ' The records are written from the Item, Mark, Comment and Compx arrays. Changes
                ' made on screen therefore have to be in those arrays already, since ListView1
                ' only supplies the count.
                Do Until num = Countitem  'Introduce data to Form File
                    Write(1, Item(num))
                    Write(1, Mark(num))
                    Write(1, Comment(num))
                    Write(1, Compx(num))
                    num = num + 1
                Loop
                num = 0
                Dim numx As Integer
                ' The comparison strings go last, Countitem4 of them, matching the loop the
                ' readers run after the item records.
                Do Until numx = Countitem4
                    Write(1, Comp(numx))
                    numx = numx + 1
                Loop
                numx = 0
                ' Once the file is closed, printing is enabled and Save is disabled, so the same
                ' entries are not saved twice from here.
                FileClose()
                PrintToolStripMenuItem.Enabled = True
                SaveToolStripMenuItem.Enabled = False
            Else
            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Opens a form file so it can be filled in. It resets the comparison and item arrays, reads
    ''' the same layout as the edit handler and shows the completion fields. Then it uses Title and
    ''' the stored name to choose between the template layout and the completion layout.
    ''' </summary>
    Private Sub OpenBlankFormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenBlankFormToolStripMenuItem.Click
        ' To open a manual submission form by selecting the blank form
        With OpenFileDialog1
            .Title = "Open File"
            .Filter = "Form Files|*.fof"
            .FileName = ""
        End With
        Dim num As Integer
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
            'clear comparison arrays
            Do Until num = 10
                Comp(num) = ""
                num = num + 1
            Loop
            num = 0
            AnalysisToolStripMenuItem.Enabled = True
            ListBox1.Enabled = True  'allow changes for this form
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
            TextBox18.Visible = True
            ComboBox4.Visible = True
            Label3.Text = "Open"
            ' Button7, TextBox18 and ComboBox4 were made visible just above, so their net state
            ' after these lines is hidden.
            Button7.Visible = False
            Button10.Visible = False
            TextBox18.Visible = False
            ComboBox4.Visible = False
            'resets Dims and Arrays
            Do Until num = 1000
                Item(num) = ""
                Mark(num) = 0
                Comment(num) = ""
                num = num + 1
            Loop
            num = 0
            Dim numz As Integer
            numz = 0
            Countitem = 0
            Namex = ""
            Title = ""
            TextBox4.Text = ""
            TextBox3.Text = ""
            TextBox2.Text = ""
            ' clear screen
            ListBox1.Items.Clear()
            ListBox2.Items.Clear()
            ListView1.Items.Clear()
            'inputs from file to form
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
            ' Save event
            SaveToolStripMenuItem.Enabled = True
            PrintToolStripMenuItem.Enabled = False
            ' As in the edit handler, "#ERROR 448#" means no saved label name, and the label falls
            ' back to "Misc".
            If Misc = "#ERROR 448#" Then Label18.Text = "Misc" Else Label18.Text = Misc
            Label18.Visible = True
            TextBox2.Text = ArnNumber1 ' transfer data from file to entry boxes (to the user)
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
            Label2.Visible = True  'set visible those entries from the previous screen, Get Data from File to Screen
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
            Do Until num = Countitem  'Introduce data from form file to Form Screen
                Input(1, Item(num))
                Input(1, Mark(num))
                Input(1, Comment(num))
                Input(1, Compx(num))
                If Item(num) = "" Then
                    ListBox1.Items.Add("")
                Else
                    ListBox1.Items.Add((Item(num)))
                End If
                If Mark(num) = 0 Then
                    ListBox2.Items.Add("")
                Else
                    ListBox2.Items.Add((Mark(num)))
                End If
                num = num + 1
            Loop
            num = 0
            numz = 0
            ' The comparison strings are read in full first. ComboBox4 is then filled from the
            ' array in a separate pass.
            Do Until numz = Countitem4
                Input(1, Comp(numz))
                numz = numz + 1
            Loop
            numz = 0
            ComboBox4.Items.Clear()
            Do Until numz = Countitem4
                ComboBox4.Items.Add(Comp(numz))
                numz = numz + 1
            Loop
            numz = 0
            ' All reads are done at this point, so the file is closed before the ListView is built
            ' from the arrays.
            FileClose()
            ' Mark column, when no name is stored: a default mark of 5 is shown as "N", and any
            ' other default is shown as its number. When a name is stored, the saved mark is shown
            ' unless the default mark reads as "N", in which case no mark column is added.
            Do Until num = Countitem  'Introduce data from form file to Form Screen
                Dim row8 As ListViewItem
                row8 = ListView1.Items.Add(Item(num))
                If TextBox4.Text = "" Then
                    If Defmark = 5 Then
                        row8.SubItems.Add("N")
                    Else
                        row8.SubItems.Add(Defmark)
                    End If
                Else
                    If CStr(Defmark) = "N" Then
                    Else
                        row8.SubItems.Add(Mark(num))    'uses when opening Save Complete Form file
                    End If
                End If
                ' Here the comment column shows Comment(num) directly, while the edit handler
                ' looks it up through Compx. "#ERROR 448#" is shown as blank.
                If Comment(num) = "#ERROR 448#" Then
                    row8.SubItems.Add("")  'FOR SAVE COMPLETED FORMS COMMENT ARRAY GIVES "#ERROR 448#" VALUE
                Else
                    row8.SubItems.Add(Comment(num))
                End If
                num = num + 1
            Loop
            num = 0
            ComboBox3.Visible = False
            ComboBox1.Visible = True
            Button5.Visible = True
            TextBox5.Visible = True
            ElementsToolStripMenuItem.Enabled = False
            ' A non-empty title switches to the completion layout. The element buttons are hidden,
            ' the entry boxes and labels are shown, and the date defaults to today.
            If Title <> "" Then 'open completed form this is how the date comparison can be used to determin if form is saved completed form at this stage (first time open), necessary because need only hide certain labels, boxes and buttons with a true saved completed form, not OPEN BLANK FORM which is now utilised to perform the manual entry task.
                Button1.Visible = False  'get element title not previously chosen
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
            ' This runs after the title check, so a stored name overrides the today date with the
            ' saved Datecheck. A template with a title but no name keeps today's date.
            If TextBox4.Text <> "" Then
                DateTimePicker1.Visible = True
                DateTimePicker1.Value = Datecheck
            End If
            TextBox5.Visible = True
            Button5.Visible = True
        Else    'open file dialogue cancelled
            ' Leaving here when the dialog is cancelled means the label line below only runs after
            ' a successful load.
            Exit Sub
        End If
        Label18.Visible = True
    End Sub
End Class
