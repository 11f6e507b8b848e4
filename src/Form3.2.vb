' Records work items with marks and comments, and saves the assessment to a file. Button1_Click
' appends an item to ListView1, ListBox1 and the Item array. The ComboBox1 handler either changes
' the default mark for every row or sets one item's mark, then rebuilds the lists from the shared
' Item, Mark, Comment and Compx arrays. The save handler writes header fields, each item's four
' values and then ComboBox4's entries, in a fixed order that any reader must follow.
Imports System.Drawing.Printing
Imports System.IO
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty entry is refused, so no blank item reaches the arrays.
        If TextBox1.Text = "" Then
            MsgBox("An element needs to be entered", , "Element Entry")
        Else
            With ListView1
                Dim Li = .Items.Add(TextBox1.Text)
                ' New rows show the current default mark rather than a per-item mark.
                Li.SubItems.Add(Defmark)
                ListBox1.Items.Add(TextBox1.Text)
                ListBox2.Items.Add(ComboBox1.Text)
                ' Count minus one is the new row's index, so Item stays aligned with ListView1
                ' rows.
                Item(ListView1.Items.Count - 1) = TextBox1.Text
                TextBox1.Text = ""
            End With
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The count is taken before Clear empties the list, so the rebuild loops still know how
        ' many rows to restore.
        Dim Max As Integer = ListView1.Items.Count
        ' A visible Label3 selects default-mark mode; otherwise the choice applies to the single
        ' item at selxx.
        If Label3.Visible = True Then
            Defmark = ComboBox1.SelectedIndex
            ListView1.Items.Clear()
            ItemTotal = 0
            Do Until ItemTotal = Max
                Dim lixx = ListView1.Items.Add(Item(ItemTotal))
                ' Mark index 5 is shown as "N"; for example, choosing the sixth entry displays N
                ' for every row.
                If Defmark = 5 Then
                    lixx.SubItems.Add("N")
                Else
                    lixx.SubItems.Add(Defmark)
                End If
                ' This marker string means no comment, so the third column stays blank; otherwise
                ' it shows the ComboBox4 entry that Compx points to in Comp.
                If Comment(ItemTotal) = "#ERROR 448#" Then
                    lixx.SubItems.Add("")
                Else
                    lixx.SubItems.Add(Comp(Compx(ItemTotal)))
                End If
                ItemTotal = ItemTotal + 1
            Loop
            ItemTotal = 0
        Else
            ' "N" is stored as 5 so Mark keeps only numbers, mirroring the display rule below.
            If ComboBox1.Text = "N" Then
                Mark(selxx) = 5
            Else
                Mark(selxx) = ComboBox1.Text
            End If
            ListBox2.Items.Clear()
            ListView1.Items.Clear()
            Dim XX As Integer
            Do Until XX = Max
                ' A mark of 0 shows as a blank line in ListBox2.
                If Mark(XX) = 0 Then
                    ListBox2.Items.Add("")
                Else
                    ListBox2.Items.Add(Mark(XX))
                End If
                XX = XX + 1
            Loop
            XX = 0
            Do Until XX = Max
                Dim lixx = ListView1.Items.Add(Item(XX))
                If Mark(XX) = 5 Then
                    lixx.SubItems.Add("N")
                Else
                    lixx.SubItems.Add(Mark(XX))
                End If
                If Comment(XX) = "#ERROR 448#" Then
                    lixx.SubItems.Add("")
                Else
                    lixx.SubItems.Add(Comment(XX))
                End If
                XX = XX + 1
            Loop
            XX = 0
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ComboBox1.Text = ""
        ComboBox1.Visible = True
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged


    End Sub

    Private Sub FileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem.Click

    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        With SaveFileDialog1
            .Title = "Save To File"
            .Filter = "Form Files|*.fof"
            .OverwritePrompt = True
            ' The suggested name joins the two text boxes with two spaces, e.g. "A" and "B" give
            ' "A  B".
            .FileName = TextBox4.Text & "  " & TextBox3.Text
        End With
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' File number 1 is shared by every Write below and is released by FileClose.
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output, OpenAccess.Write)
            Namex = TextBox4.Text
            Title = TextBox3.Text
            Trainer = TextBox7.Text
            Other = TextBox6.Text
            ArnNumber1 = TextBox2.Text
            ArnNumber2 = TextBox8.Text
            ArnNumber3 = TextBox9.Text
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
            Dim XXX As Integer = 0
            ' Copying ComboBox4's entries into Comp lets them be written after the items.
            Do Until XXX = Countitem4
                Comp(XXX) = ComboBox4.Items(XXX)
                XXX += 1
            Loop
            XXX = 0
            ' The count comes first so a reader knows how many item records follow the header.
            Write(1, Countitem) ' Save Count of Work Items
            Write(1, Namex) ' Save the name
            Write(1, Title) ' Save the Title
            Write(1, Datecheck) ' Save the Date
            Write(1, Defmark) ' Save the Default Mark
            Write(1, Other) ' Save Other Name
            Write(1, Trainer) ' Save the Trainer
            Write(1, ArnNumber1) ' Save ARN1
            Write(1, ArnNumber2) ' Save ARN2
            Write(1, ArnNumber3) ' Save ARN3
            Write(1, Seat) ' Save the Seat
            Write(1, Result) ' Save the Result
            Write(1, Mark1) ' Save Mark1
            Write(1, Mark2) ' Save Mark2
            Write(1, Mark3) ' Save Mark3
            Write(1, Mark4) ' Save Mark4
            Write(1, Mark5) ' Save Mark5
            Write(1, Morecomments) 'Save the More Comments
            Write(1, Misc) 'Save the Misc
            ' Written before the items, although the Comp entries come last in the file.
            Write(1, Countitem4)
            ' With no name entered, every item's mark is reset to the default before writing.
            If TextBox4.Text = "" Then
                Dim ixx3 As Integer
                Do Until ixx3 = Countitem
                    Mark(ixx3) = Defmark
                    ixx3 += 1
                Loop
            End If
            Dim ixx As Integer
            ixx = 0
            ' Each item produces four values in this order: text, mark, comment, then its Compx
            ' index.
            Do Until ixx = ListView1.Items.Count
                Write(1, Item(ixx)) ' Save the Item
                Write(1, Mark(ixx)) ' Save the Mark
                Write(1, Comment(ixx)) ' Save the Comment
                Write(1, Compx(ixx)) ' Save the Comment
                ixx += 1
            Loop
            ixx = 0
            Dim i As Integer
            i = 0
            Do Until i = Countitem4
                Write(1, Comp(i))
                i += 1
            Loop
            i = 0
            ' FileClose with no arguments closes all files opened with FileOpen.
            FileClose()
        Else

        End If
    End Sub

End Class
