' Test helper: drives the program as a user does. It answers the modal dialogs (MsgBox, InputBox, the file
' and print dialogs) from a queue while an action runs, and turns an exception in an event handler into a
' test failure instead of Mono's Continue/Quit dialog.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module Ui
    ''' <summary>Caption and text of every dialog answered, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private Failure As Exception
    Private Pressing As Boolean

    Sub New()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) Failure = e.Exception
    End Sub

    ''' <summary>Clicks a button or menu item; each dialog it opens gets the next answer: a button's text
    ''' (Yes, No, OK, Cancel), or the text to type into an InputBox or a file dialog, which is then accepted.</summary>
    Public Sub Click(target As Object, ParamArray answersInOrder() As String)
        Run(Sub() target.PerformClick(), answersInOrder)
    End Sub

    ''' <summary>Chooses a combo box entry, answering the dialogs its handler opens. Choosing the entry
    ''' already shown raises SelectedIndexChanged, as a user's pick from the list does under Mono.</summary>
    Public Sub Choose(combo As ComboBox, index As Integer, ParamArray answersInOrder() As String)
        If combo.SelectedIndex <> index Then
            Run(Sub() combo.SelectedIndex = index, answersInOrder)
        Else
            Dim raise = GetType(ComboBox).GetMethod("OnSelectedIndexChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Run(Sub() raise.Invoke(combo, {EventArgs.Empty}), answersInOrder)
        End If
    End Sub

    ''' <summary>Chooses a name and an item in the main window.</summary>
    Public Sub Pick(main As Form1, name As Integer, item As Integer)
        Choose(main.ComboBox1, name)
        Choose(main.ComboBox2, item)
    End Sub

    Public Sub Run(action As Action, ParamArray answersInOrder() As String)
        Answers.Clear()
        Seen.Clear()
        Failure = Nothing
        Pressing = False
        For Each a In answersInOrder
            Answers.Enqueue(a)
        Next
        Dim ticker As New Timer With {.Interval = 30}
        AddHandler ticker.Tick, AddressOf Answer
        ticker.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            ticker.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw New Exception("An event handler failed", Failure)
        Assert.True(Answers.Count = 0, "Dialogs not shown for: " & String.Join(", ", Answers) & " / seen: " & String.Join(" | ", Seen))
    End Sub

    ''' <summary>A new main window, opened as the program opens it (no licence file: the welcome message).</summary>
    Public Function MainWindow() As Form1
        ' Dates is shared by every window of a run (it is Module1's), so it starts empty.
        Array.Clear(Dates, 0, Dates.Length)
        ' Mono's libgdiplus can crash when the finalizer thread deletes a font while the test draws text, and
        ' the crash report then hangs the run: the windows and fonts of earlier tests are finalized here.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Dim main As New Form1()
        Run(Sub() main.Show(), "OK")
        Return main
    End Function

    ''' <summary>A main window with these names and items (comma-separated; 12 months, full date).</summary>
    Public Function Window(names As String, items As String) As Form1
        Dim main = MainWindow()
        For Each n In names.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            AddName(main, n)
        Next
        For Each i In items.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            AddItem(main, i, 12)
        Next
        Return main
    End Function

    ''' <summary>Clicks a print item, answering its print dialog OK; the document prints to a preview,
    ''' whose pages are returned.</summary>
    Public Function Printed(doc As Printing.PrintDocument, target As Object, ParamArray answers() As String) As Bitmap()
        Dim preview As New Printing.PreviewPrintController
        doc.PrintController = preview
        Click(target, answers.Concat({"OK"}).ToArray())
        Return preview.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToArray()
    End Function

    ''' <summary>Actions > Add Name.</summary>
    Public Sub AddName(main As Form1, name As String)
        Click(main.AddNameToolStripMenuItem1, name)
    End Sub

    ''' <summary>Actions > Add Item, valid for the given months, shown as a full date.</summary>
    Public Sub AddItem(main As Form1, item As String, months As Integer)
        Click(main.AddItemToolStripMenuItem1, item, "Yes", CStr(months), "Yes")
    End Sub

    ''' <summary>The text shown by the answered dialogs, joined, for assertions.</summary>
    Public Function Shown() As String
        Return String.Join(" | ", Seen)
    End Function

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim dialog As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then dialog = f
        Next
        If dialog Is Nothing OrElse Pressing Then Exit Sub
        Dim text = dialog.Text
        Dim field = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then text &= ": " & CStr(field.GetValue(dialog))
        Dim box = Find(Of TextBox)(dialog, Function(c) c.Visible AndAlso Not c.ReadOnly)
        If box IsNot Nothing AndAlso Not box.Multiline Then text &= ": " & Find(Of Label)(dialog, Function(c) c.Text <> "")?.Text
        Seen.Add(text)
        If Answers.Count = 0 Then
            Failure = If(Failure, New Exception("Unexpected dialog: " & text))
            Press(dialog, {"Cancel", "No", "OK"})
            Exit Sub
        End If
        Dim wanted = Answers.Dequeue()
        If Press(dialog, {wanted}) Then Exit Sub
        Dim entry As Control = Find(Of ComboBox)(dialog, Function(c) c.Visible AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        If box IsNot Nothing Then entry = box
        If entry Is Nothing Then
            Failure = If(Failure, New Exception("No button " & wanted & " in dialog: " & text))
            Press(dialog, {"Cancel", "No", "OK"})
            Exit Sub
        End If
        entry.Text = wanted
        Press(dialog, {"OK", "Open", "Save"})
    End Sub

    Private Function Press(dialog As Form, captions As String()) As Boolean
        For Each caption In captions
            Dim b = Find(Of Button)(dialog, Function(c) c.Visible AndAlso c.Text.Replace("&", "") = caption)
            If b IsNot Nothing Then
                ' Clicked after this tick returns, so a dialog the click opens (an overwrite prompt) is answered too.
                Pressing = True
                dialog.BeginInvoke(New MethodInvoker(Sub()
                                                         Pressing = False
                                                         b.PerformClick()
                                                     End Sub))
                Return True
            End If
        Next
        Return False
    End Function

    Private Function Find(Of T As Control)(parent As Control, test As Func(Of T, Boolean)) As T
        For Each c As Control In parent.Controls
            Dim hit = TryCast(c, T)
            If hit IsNot Nothing AndAlso test(hit) Then Return hit
            hit = Find(c, test)
            If hit IsNot Nothing Then Return hit
        Next
        Return Nothing
    End Function
End Module
