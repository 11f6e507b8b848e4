Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each two-dimensional array here is indexed as (name position in ComboBox1, item position in
    ''' ComboBox2). The delete handler shifts rows along the first index and reads columns by the
    ''' second. Both bounds stop at 1000.
    ''' </summary>
    Public Datess(1000, 1000) As String
    Public Validity(1000) As Integer
    Public Formatdate(1000) As String
    Public Interval(1000) As String
    Public Datesss(1000, 1000) As Date
    Public Trainer(1000, 1000) As String
    Public Datescheduled(1000) As String
    Public Candidate(1000) As String
    Public Line(1000) As String
    Public Check(1000) As String
    Public Countname(1000) As Integer
    Public Countitem(1000) As Integer
    Public SchDate(1000, 1000) As String
    Public Expired(1000, 1000) As String
    Public Nameindex(1000, 1000) As Integer
    Public Checkindex(1000, 1000) As Integer
    Public Dateline(1000) As Date
    Public Datessl(1000) As String
    Public Candidatel(1000) As String
    Public Trainerl(1000) As String
    Public Checkl(1000) As String
    Public Expiredl(1000) As String
    Public SchDatel(1000) As String
    Public Datedonel(1000) As String
    Public Datedone(1000, 1000) As Date
    Public Formatdatel(1000) As String
    Public Entry(1000) As String
    Public Col(1000) As String
    Private lines As New List(Of String)
    Private mPageNumber As Integer = 1
    Public DateScehduledx(1000, 1000) As Date
    Public DateScehduledxx(1000, 1000) As Date
    Public Schedulename(1000, 1000) As Object
    Public Scheduleitem(1000, 1000) As Object
    Public Sheddetails(1000, 1000) As String
    Public Sheddetailsx(1000, 1000) As String
    Public xxxDate(1000, 1000) As String
    Public Datescheduledp(1000) As Date
    Public Namestatus(1000) As Integer
    Public Itemstatus(1000) As Integer
    Public Oldname(1000) As String
    Public Olditem(1000) As String
    Public Trainersch(100) As String
    Public Candidatesch(1000) As String
    Public Candidatesrost(1000, 1000) As String
    Public CandidateOP(1000, 1000) As Integer
    Public Filtered(1000) As Integer
    Public Datestatus(1000) As Integer
    Public Filteredx(1000) As Integer
    Public Listeditems(1000) As String
    Public Entryx(1000) As String
    Public Entryxx(1000) As String
    Public Entry2(1000) As String
    Public Trainerxx(1000) As String
    Public Colxx(1000) As String
    Public Candidatelx(1000) As String
    Public Checklx(1000) As String
    Public Datedonelx(1000) As String
    Public SchDatelx(1000) As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The focused row's index is an Integer and is converted implicitly to text for TextBox6. When
    ''' nothing has focus, TextBox6 keeps its previous value.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        If ListView1.FocusedItem IsNot Nothing Then TextBox6.Text = ListView1.FocusedItem.Index
    End Sub
    ''' <summary>
    ''' Load resets paging and roster state, then decides whether the program is unlocked from the
    ''' registration file in the public user folder. It then sets the unlock menu item and the three
    ''' main buttons from that result.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Randomize()
        pageno = 1
        Roster = 0
        ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.ColumnContent)
        ContextMenuStrip3.Visible = False
        ContextMenuStrip4.Visible = False
        Unlocked = "No"
        If My.Computer.FileSystem.FileExists("C:\Users\Public\Rep.plg") Then
            ' The six values are read in a fixed order, which must match the order written back
            ' below. FileClose with no argument closes every file opened with FileOpen.
            FileOpen(1, "C:\Users\Public\Rep.plg", OpenMode.Input, OpenAccess.Read)
            Input(1, Code1)
            Input(1, Code2)
            Input(1, Compname)
            Input(1, Todayx)
            Input(1, Receipt)
            Input(1, Unlockcount)
            FileClose()

            ' Registration holds only when the stored name equals this computer's name followed by
            ' Code1, so a copied file fails on another machine.
            If Compname = My.Computer.Name & Code1 Then Unlocked = "True"
            ' A receipt is requested only when all three hold: today is later than the stored
            ' date, the machine check passed, and the stored receipt is not this computer's name
            ' followed by Code2.
            If Today > CDate(Todayx) And Unlocked = "True" And Receipt <> My.Computer.Name & Code2 Then
                Receipt = InputBox("Enter the receipt number you have been emailed", "Receipt Number Required")
                Dim Janet As String = MsgBox("Confirm the receipt number is: " & Receipt, MsgBoxStyle.YesNo)
                ' The user gets up to three chances to enter and confirm a receipt. After the
                ' third prompt, the last value entered is used whatever the answer.
                If Janet <> vbYes Then
                    Receipt = InputBox("Enter the receipt number you have been emailed", "Receipt Number Required")
                    Janet = MsgBox("Confirm the receipt number is: " & Receipt, MsgBoxStyle.YesNo)
                End If
                If Janet <> vbYes Then
                    Receipt = InputBox("Enter the receipt number you have been emailed", "Receipt Number Required")
                    Janet = MsgBox("Confirm the receipt number is: " & Receipt, MsgBoxStyle.YesNo)
                End If
                ' The computer name is prefixed here so the entry has the same form as the stored
                ' value it is compared with.
                Receipt = My.Computer.Name & Receipt
                If Receipt = My.Computer.Name & Code2 Then
                    MsgBox("Thankyou for choosing this program.", MsgBoxStyle.Information, "Payment Successful")
                    ' All six values are written back in the order they were read, with only
                    ' Receipt changed. On the next load, the receipt test above then fails and no
                    ' prompt appears.
                    FileOpen(1, "C:\Users\Public\Rep.plg", OpenMode.Output, OpenAccess.Write)
                    Write(1, Code1)
                    Write(1, Code2)
                    Write(1, Compname)
                    Write(1, Todayx)
                    Write(1, Receipt)
                    Write(1, Unlockcount)
                    FileClose()

                    Unlocked = "True"
                Else
                    Unlocked = "No"
                    MsgBox("Payment has not been received.", MsgBoxStyle.Exclamation, "Payment")
                End If
            Else
                ' Every case that does not meet the combined condition above ends here with
                ' Unlocked set to "True".
                Unlocked = "True"
            End If
        Else
            ' When the file is missing, Unlocked stays "No" and only this welcome message is
            ' shown.
            MsgBox("Welcome to the Northwind Apps Training Management System program, to explore the full functionality of this program, select the unlock option from the Action drop down menu. Follow the instructions given.")
        End If
        ' This check runs after all the file handling, so more than five unlock requests overrides
        ' any earlier result and leaves the program locked.
        If Unlockcount > 5 Then
            Unlocked = "No"
            MsgBox("More than 5 requests to unlock this program have been made and no payment has been received, the program will now revert to the locked evaluation version, it will not be possible to unlock this program")
        End If
        If Unlocked = "True" Then
            UnlockToolStripMenuItem.Visible = False
            Button1.Enabled = True
            Button39.Enabled = True
            Button29.Enabled = True
        Else
            UnlockToolStripMenuItem.Visible = True
        End If
        ' The evaluation limit applies only while the program is locked. More than five entries
        ' disables the same three buttons that unlocking enables.
        If Unlocked <> "True" And Entries > 5 Then
            Button1.Enabled = False
            Button39.Enabled = False
            Button29.Enabled = False
        End If
        If Unlockcount > 5 Then

            UnlockToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' InputBox returns an empty string both for a blank entry and for Cancel, so either case ends
    ''' without adding a name.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Name As String
        Name = InputBox("Enter name", "Name Entry")
        If Name = "" Then Exit Sub
        ComboBox1.Items.Add(Name)
        ComboBox1.DroppedDown = True
    End Sub

    ''' <summary>
    ''' This deletes the name at position Removename and pulls every later row of per-name data up
    ''' by one.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim reply As String
        reply = MsgBox("Are you sure you want to delete " & removenamet & " ?", MsgBoxStyle.YesNo, "Delete Name")
        If reply = vbYes Then
            ' The item is removed first, so ComboBox1.Items.Count is already one lower when the
            ' shift loops test it. For example, with 4 names and index 1 removed, the count
            ' becomes 3. Rows 1 and 2 then take rows 2 and 3, and row 3 keeps its old content.
            ComboBox1.Items.RemoveAt(Removename)
            Dim Removedindex As Integer
            Removedindex = Removename
            ' This loop relies on the shared Itemc counter being zero on entry, which is why Itemc
            ' is set back to zero after each loop in this handler.
            Do Until Itemc = ComboBox2.Items.Count
                Do Until Removename = ComboBox1.Items.Count
                    Dates(Removename, Itemc) = Dates(Removename + 1, Itemc)
                    Datedone(Removename, Itemc) = Datedone(Removename + 1, Itemc)
                    Expired(Removename, Itemc) = Expired(Removename + 1, Itemc)
                    Trainer(Removename, Itemc) = Trainer(Removename + 1, Itemc)
                    SchDate(Removename, Itemc) = SchDate(Removename + 1, Itemc)
                    Datess(Removename, Itemc) = Datess(Removename + 1, Itemc)
                    DateScehduledxx(Removename, Itemc) = DateScehduledxx(Removename + 1, Itemc)
                    Sheddetailsx(Removename, Itemc) = Sheddetailsx(Removename + 1, Itemc)

                    Removename = Removename + 1
                Loop
                Removename = Removedindex
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            ' The roster, colour and text arrays are shifted across a fixed 32 columns rather than
            ' across the ComboBox2 item count.
            Do Until Itemc = 32
                Do Until Removename = ComboBox1.Items.Count
                    Candidatesros(Removename, Itemc) = Candidatesros(Removename + 1, Itemc)
                    CellColors(Removename, Itemc) = CellColors(Removename + 1, Itemc)
                    Clrtext(Removename, Itemc) = Clrtext(Removename + 1, Itemc)
                    Removename = Removename + 1
                Loop
                Removename = Removedindex
                Itemc = Itemc + 1
            Loop
            Itemc = 0
            Removename = 0
            ' The one-dimensional per-name arrays move up the same way, so Namestatus and
            ' Candidate stay aligned with the ComboBox1 positions.
            Do Until Removedindex = ComboBox1.Items.Count
                Namestatus(Removedindex) = Namestatus(Removedindex + 1)
                Candidate(Removedindex) = Candidate(Removedindex + 1)
                Removedindex = Removedindex + 1
            Loop

            Removedindex = 0
            ' The grid is rebuilt from scratch: a Name column, then one column per ComboBox2 item,
            ' in the same order as the second array index.
            ListView1.Items.Clear()
            ListView1.View = View.Details
            ListView1.Columns.Clear()
            ListView1.Columns.Add("Name")
            ' List must be zero on entry, so it is reset right after the loop.
            Do Until List = ComboBox2.Items.Count
                ListView1.View = View.Details
                ListView1.Columns.Add(ComboBox2.Items(List))
                List = List + 1
            Loop
            List = 0
            Do Until Namec = ComboBox1.Items.Count
                ' Names whose status is 1 are not given a row, but Namec still advances so indexes
                ' stay matched to ComboBox1.
                If Namestatus(Namec) <> 1 Then
                    Dim lvitem As ListViewItem = ListView1.Items.Add(ComboBox1.Items(Namec))

                    'now add subitems for each column
                    Do Until Itemc = ComboBox2.Items.Count
                        ' An unset Date converts to the text "12:00:00 AM" in VB, so this test
                        ' leaves a blank cell for items with no due date.
                        If Dates(Namec, Itemc) <> "12:00:00 AM" Then
                            ' A due date of today or earlier is shown in red. Sub-item Itemc + 1
                            ' is used because sub-item 0 holds the name.
                            If Dates(Namec, Itemc) <= Today Then
                                lvitem.SubItems.Add(Datess(Namec, Itemc))
                                lvitem.UseItemStyleForSubItems = False
                                lvitem.SubItems(Itemc + 1).ForeColor = Color.Red
                            Else
                                ' A date inside the warning window is orange. For example, with
                                ' WarningMonths = 3, a date due in 2 months passes both tests and
                                ' is orange, while one due in 5 months fails the first test and
                                ' falls through to green.
                                If Today > Dates(Namec, Itemc).AddMonths(-WarningMonths) And Today < Dates(Namec, Itemc) Then
                                    lvitem.SubItems.Add(Datess(Namec, Itemc))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Orange
                                Else
                                    lvitem.SubItems.Add(Datess(Namec, Itemc))
                                    lvitem.UseItemStyleForSubItems = False
                                    lvitem.SubItems(Itemc + 1).ForeColor = Color.Green

                                End If
                            End If
                        Else
                            lvitem.SubItems.Add("")
                        End If
                        Itemc = Itemc + 1
                    Loop
                    Itemc = 0
                    Namec = Namec + 1
                Else
                    Namec = Namec + 1
                End If
            Loop
            Namec = 0
            ' Columns are first sized to their headers. Items with status 1 are then hidden by
            ' giving their column zero width instead of removing it, so column positions still
            ' match item indexes.
            ListView1.AutoResizeColumns(ColumnHeaderAutoResizeStyle.HeaderSize)
            Do Until Itemc = ComboBox2.Items.Count
                If Itemstatus(Itemc) = 1 Then
                    ListView1.Columns(Itemc + 1).Width = 0
                Else
                    ListView1.AutoResizeColumn(Itemc + 1, ColumnHeaderAutoResizeStyle.HeaderSize)
                End If
                Itemc = Itemc + 1
            Loop

            Itemc = 0
            ' After a deletion, the controls that act on a selected name are hidden, and the name
            ' list is opened to prompt a new choice.
            Button3.Visible = False
            Button6.Visible = False
            Button14.Visible = False
            Button1.Visible = False
            Button16.Visible = False
            Button19.Visible = False
            Label3.Visible = False
            DateTimePicker1.Visible = False
            ComboBox1.DroppedDown = True
            ComboBox1.Text = "Choose name"
            ' LeftList is refilled from the updated name list with every " - " removed, and
            ' FirstComboSelection records the new count.
            FirstComboSelection = ComboBox1.Items.Count
            Dim Q2 As Integer = 0
            Do Until Q2 = FirstComboSelection
                LeftList(Q2) = ComboBox1.Items(Q2)
                If LeftList(Q2).Contains(" - ") Then
                    LeftList(Q2) = LeftList(Q2).Replace(" - ", "")
                End If
                Q2 = Q2 + 1
            Loop
            Q2 = 0
        Else
            ' Answering No leaves all data unchanged and only hides the action buttons.
            Button3.Visible = False
            Button6.Visible = False
            Button14.Visible = False
            Button19.Visible = False
        End If


    End Sub
End Class
