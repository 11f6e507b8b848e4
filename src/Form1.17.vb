Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button43_Click(sender As Object, e As EventArgs) Handles Button43.Click
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Select a name", , "Name Selection")
            Exit Sub
        End If
        Filtered(ComboBox1.SelectedIndex) = 0
        Dim RecalcDay As Integer = 0
        Dim Recalc As Integer
        Dim Recalcl As Integer
        ComboBox2.Items.Clear()
        ListView5.Items.Clear()
        Recalcl = 1
        Recalc = 0
        Rosterdates(0) = Startdate
        Rosterdatest(0) = DatePart("d", Rosterdates(0)) & "/" & DatePart("m", Rosterdates(0))
        ComboBox2.Items.Add(Rosterdatest(0))

        Do Until Recalcl = 32
            Rosterdates(Recalcl) = Rosterdates(Recalc).AddDays(1)
            Rosterdatest(Recalcl) = DatePart("d", Rosterdates(Recalcl)) & "/" & DatePart("m", Rosterdates(Recalcl))
            ComboBox2.Items.Add(Rosterdatest(Recalcl))
            ComboBox3.Items.Add(ItemTotal)
            Recalcl = Recalcl + 1
            Recalc = Recalc + 1
            ItemTotal = ItemTotal + 1
        Loop


        Recalcl = 1
        Recalc = 0
        Itemc = 0
        List = 0
        ListView5.Items.Clear()

        Namec = 0
        Do Until Namec = ComboBox1.Items.Count
            If Filtered(Namec) = 1 Then
                Dim listproc As ListViewItem
                listproc = ListView5.Items.Add(ComboBox1.Items(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    If Not Candidatesros(Namec, Itemc) = "#ERROR 448#" Then

                        listproc.SubItems.Add(Candidatesros(Namec, Itemc))
                        CellColors(Namec, Itemc) = System.Drawing.Color.FromName(Clrtext(Namec, Itemc))
                        listproc.UseItemStyleForSubItems = False
                        listproc.SubItems(Itemc + 1).ForeColor = CellColors(Namec, Itemc)
                    Else
                        listproc.SubItems.Add("")
                    End If

                    Itemc = Itemc + 1
                Loop
                Itemc = 0
            End If
            Namec = Namec + 1
        Loop
        Namec = 0
        Itemc = 0
        DateTimePicker3.Visible = False
        Button41.Visible = False
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.HeaderSize)
        ListView5.Visible = True
        Itemc = 0
        Do Until Itemc = ComboBox2.Items.Count
            Datestatus(Itemc) = 0
            Itemc += 1
        Loop
        Itemc = 0

        Do Until Itemc = Currentdate
            If Datestatus(Itemc) = 1 Then
                ListView5.Columns(Itemc + 1).Width = 0
            Else : ListView5.Columns(Itemc + 1).Width = 50
            End If
            Itemc += 1
        Loop
        Itemc = 0
        Do Until Itemc = Currentdate
            If Itemc < Currentdate Then
                Datestatus(Itemc) = 1
            End If
            Itemc += 1
        Loop
        Itemc = 0
        Do Until Itemc = Currentdate
            If Datestatus(Itemc) = 1 Then
                ListView5.Columns(Itemc + 1).Width = 0
            Else : ListView5.Columns(Itemc + 1).Width = 50
            End If
            Itemc += 1
        Loop
        Itemc = 0
    End Sub
    Private Sub UnFilterToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim s As Integer
        If ComboBox1.Items.Count = 0 Then
            MsgBox("There are no names to Un-filter", MsgBoxStyle.OkOnly, "No Names Listed")
        Else : FilterActive = 0
            Button42.Left = 355
            Button43.Visible = False
            Namec = 0
            Itemc = 0
            Dim size As Integer = 1
            ListView5.Items.Clear()
            Do Until size = ComboBox2.Items.Count
                ListView5.Columns(size).Width = 50
                size += 1
            Loop
            Do Until Namec = ComboBox1.Items.Count
                Dim listproc1 As ListViewItem
                listproc1 = ListView5.Items.Add(ComboBox1.Items(Namec))
                Do Until Itemc = ComboBox2.Items.Count
                    If Not Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                        listproc1.SubItems.Add(Candidatesros(Namec, Itemc))
                        CellColors(Namec, Itemc) = System.Drawing.Color.FromName(Clrtext(Namec, Itemc))
                        listproc1.UseItemStyleForSubItems = False
                        listproc1.SubItems(Itemc + 1).ForeColor = CellColors(Namec, Itemc)
                    Else
                        listproc1.SubItems.Add("")
                    End If
                    Itemc += 1
                Loop
                Itemc = 0
                Namec += 1
            Loop
            'Filtered names reset back to 0
            Namec = 0
            Itemc = 0

            Do Until s = ComboBox1.Items.Count
                Filtered(s) = 0
                s += 1
            Loop
            s = 0

            Itemc = 0
            'Datestatus reset
            Do Until Itemc = ComboBox2.Items.Count
                Datestatus(Itemc) = 0
                Itemc += 1
            Loop
            Itemc = 0

            Do Until Itemc = Currentdate
                If Datestatus(Itemc) = 1 Then
                    ListView5.Columns(Itemc + 1).Width = 0
                Else : ListView5.Columns(Itemc + 1).Width = 50
                End If
                Itemc += 1
            Loop
            Itemc = 0
            Do Until Itemc = Currentdate
                If Itemc < Currentdate Then
                    Datestatus(Itemc) = 1
                End If
                Itemc += 1
            Loop
            Itemc = 0
            Do Until Itemc = Currentdate
                If Datestatus(Itemc) = 1 Then
                    ListView5.Columns(Itemc + 1).Width = 0
                Else : ListView5.Columns(Itemc + 1).Width = 50
                End If
                Itemc += 1
            Loop
            Itemc = 0
        End If
    End Sub

    Private Sub NewStartDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewStartDateToolStripMenuItem.Click
        Dim Check As String = MsgBox("This action will return this original roster pattern but will start from a date you will next be prompted to enter. If names have been filtered out, the new roster will filter these names again. Confirm you would like to continue?", MsgBoxStyle.YesNo, "Setting New Start Date")
        If Check = vbYes Then

            Button28.Visible = True
            DateTimePicker3.Visible = True
        Else
        End If

    End Sub

    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form1_ImeModeChanged(sender As Object, e As EventArgs) Handles Me.ImeModeChanged

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged_2(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged

    End Sub

    Private Sub PrintToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles PrintToolStripMenuItem3.Click
        PrintDialog1.PrinterSettings = PrintDocument7.PrinterSettings
        If (PrintDialog1.ShowDialog = DialogResult.OK) Then
            PrintDocument7.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument7.DefaultPageSettings.Landscape = True
            PrintDocument7.Print()
        End If
    End Sub

    Private Sub PrintDocument7_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument7.PrintPage
        PageUnits(sender, e)
        Dim MyFont As New Font("ariel", 8, FontStyle.Regular)
        Dim MyFont2 As New Font("ariel", 14, FontStyle.Regular)
        Dim ItemHead As New Font("ariel", 12, FontStyle.Regular)
        Dim ItemHd As New Font("ariel", 10, FontStyle.Regular)
        Dim x As Integer
        Dim y As Integer
        Dim Name As Integer
        Dim i As Integer
        i = Viewed
        Dim c As Integer
        ' 31 days from Viewed, but no further than the 32 roster dates.
        c = Math.Min(i + 31, 32)
        Dim v As Integer
        v = Name + 31

        x = 30
        y = 30
        If ListView5.Items.Count > 30 Then
            MsgBox("Too many candidates chosen for one A4 sheet, use the filter option to select 30 names", MsgBoxStyle.OkOnly, "Too Many Names Chosen")
        Else
            e.Graphics.DrawString(Rostertitle, MyFont2, Brushes.Black, x, y)
            y = y + 30
            x = 30
            e.Graphics.DrawString("Name", MyFont, Brushes.Black, x, y)
            x = 200
            Do Until i = c
                e.Graphics.DrawString(Rosterdatest(i), MyFont, Brushes.Black, x, y)
                i = i + 1
                x = x + 30
            Loop
            y = y + 20
            x = 30
            If FilterActive = 1 Then

                Do Until Name = ComboBox1.Items.Count
                    If Filtered(Name) = 1 Then
                        e.Graphics.DrawString(ComboBox1.Items(Name), MyFont, Brushes.Black, x, y)
                        x = 200
                        i = Viewed
                        Do Until i = c
                            Select Case Clrtext(Name, i)
                                Case "Red"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Red, x, y)
                                Case "Orange"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Orange, x, y)
                                Case "Yellow"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Yellow, x, y)
                                Case "Blue"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Blue, x, y)
                                Case "Green"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Green, x, y)
                                Case "Black"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Black, x, y)
                                Case "Violet"
                                    e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Violet, x, y)
                            End Select
                            i = i + 1
                            x = x + 30
                        Loop
                        y = y + 20
                    End If
                    x = 30
                    i = 0
                    Name = Name + 1
                Loop
                Name = 0
            Else
                Do Until Name = ComboBox1.Items.Count
                    e.Graphics.DrawString(ComboBox1.Items(Name), MyFont, Brushes.Black, x, y)
                    x = 200
                    i = Viewed
                    Do Until i = c
                        Select Case Clrtext(Name, i)
                            Case "Red"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Red, x, y)
                            Case "Orange"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Orange, x, y)
                            Case "Yellow"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Yellow, x, y)
                            Case "Blue"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Blue, x, y)
                            Case "Green"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Green, x, y)
                            Case "Black"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Black, x, y)
                            Case "Violet"
                                e.Graphics.DrawString(Candidatesros(Name, i), MyFont, Brushes.Violet, x, y)
                        End Select
                        i = i + 1
                        x = x + 30
                    Loop
                    x = 30
                    i = 0
                    Name = Name + 1
                    y = y + 20
                Loop
                Name = 0
            End If
        End If
        MyFont.Dispose()
        MyFont2.Dispose()
        ItemHead.Dispose()
        ItemHd.Dispose()
    End Sub
    Private Sub Form1_CursorChanged(sender As Object, e As EventArgs) Handles Me.CursorChanged

    End Sub

    Private Sub UnlockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnlockToolStripMenuItem.Click
        Code1 = (DatePart("h", TimeOfDay) & DatePart("n", TimeOfDay) & DatePart("d", Today) & DatePart("m", Today))
        Dim Codec As String = MsgBox("Record this code number: " & Code1 & "  Email licensing@vendor.example  then send this code to receive the unlock code, keep the program open, then click OK when you have this and are ready to enter the unlock code.", MsgBoxStyle.OkCancel)
        If Codec = vbOK Then
            Res = InputBox("Enter the code you have been given.", "Enter Code")
            If Not Res = "" Then

                Resd = Res
                Dim f1 As Boolean
                f1 = True

                If Resd = (Code1 * (Mid(Code1, 5, 2)) + 173) Then
                    Code2 = (Mid(Resd, 1, 3)) + 29759

                    Todayx = DateAdd("d", 5, Today)
                    Compname = My.Computer.Name & Code1
                    MsgBox("Program unlocked, close the program, then open again for full functionality, after payment has been received, a receipt code will be emailed to you along with a receipt for payment, the program will run with full functionality for 5 days after which the program will ask for the receipt code. Enter this to continue to use the full program.", MsgBoxStyle.Information, "Program Unlocked")
                    Unlockcount = Unlockcount + 1
                    FileOpen(1, "C:\Users\Public\Rep.plg", OpenMode.Output, OpenAccess.Write)
                    Write(1, Code1)
                    Write(1, Code2)
                    Write(1, Compname)
                    Write(1, Todayx)
                    Write(1, Receipt)
                    Write(1, Unlockcount)
                    FileClose()
                Else
                    MsgBox("Incorrect code entered.", MsgBoxStyle.Exclamation, "Incorrect Code")

                End If
            Else
                Exit Sub
            End If
        Else
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        Form7.Show()
    End Sub

    Private Sub ViewFromDateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewFromDateToolStripMenuItem.Click

        ComboBox2.Items.Clear()
        ComboBox2.Visible = True
        Button47.Visible = True

        Button48.Visible = False
        Button49.Visible = False
        Dim l As Integer = 1
        Dim h As Integer = 0

        Rosterdates(0) = Startdate

        Rosterdatest(0) = DatePart("d", Rosterdates(0)) & "/" & DatePart("m", Rosterdates(0))
        ComboBox2.Items.Add(Rosterdatest(0))
        Do Until l = 32
            Rosterdates(l) = Rosterdates(h).AddDays(1)
            Rosterdatest(l) = DatePart("d", Rosterdates(l)) & "/" & DatePart("m", Rosterdates(l))
            ComboBox2.Items.Add(Rosterdatest(l))
            ComboBox3.Items.Add(ItemTotal)
            l = l + 1
            h = h + 1
            ItemTotal = ItemTotal + 1
        Loop

        l = 1
        h = 0
        ComboBox2.Text = "Choose date"
    End Sub

    Private Sub Button44_Click(sender As Object, e As EventArgs) Handles Button44.Click
        Dim s As Integer = 0

        If ComboBox2.SelectedIndex = -1 Then
            MsgBox("Select a date", , "Date Selection")
            Exit Sub
        End If
        Viewed = ComboBox2.SelectedIndex
        List = Viewed
        ListView5.Columns.Clear()
        ListView5.Items.Clear()
        ListView5.Columns.Add("Name")

        Do Until List = ComboBox2.Items.Count
            ListView5.View = View.Details
            ListView5.Columns.Add(ComboBox2.Items(List))
            List = List + 1
        Loop

        List = 0
        Itemc = 0
        Do Until Namec = ComboBox1.Items.Count
            Dim listproc As ListViewItem
            listproc = ListView5.Items.Add(ComboBox1.Items(Namec))
            Do Until Itemc = ComboBox2.Items.Count
                If Not Itemc < Viewed Then
                    If Not Candidatesros(Namec, Itemc) = "#ERROR 448#" Then
                        listproc.SubItems.Add(Candidatesros(Namec, Itemc))
                        CellColors(Namec, Itemc) = System.Drawing.Color.FromName(Clrtext(Namec, Itemc))
                        listproc.UseItemStyleForSubItems = False
                        listproc.SubItems(Itemc + 1 - ComboBox2.SelectedIndex).ForeColor = CellColors(Namec, Itemc)

                        ListView5.Columns(Itemc + 1 - ComboBox2.SelectedIndex).Width = 50
                    Else
                        listproc.SubItems.Add("")
                    End If
                End If
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Namec = Namec + 1
        Loop

        Namec = 0
        Itemc = 0
        ListView5.AutoResizeColumn(0, ColumnHeaderAutoResizeStyle.ColumnContent)
    End Sub

End Class
