' Form3 (Form1's Forms menu): templates, filled and completed forms, element lists (Form6), printing,
' screen formats and the analysis window (Form9), then one test per fault mended.
Public Class Form3Tests
    Implements IDisposable

    Private Shared Function Open() As Form3
        Ui.Click(Ui.MainWindow().CreateToolStripMenuItem)
        Return Application.OpenForms.OfType(Of Form3)().Single()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each w In Application.OpenForms.Cast(Of Form)().ToList()
            w.Close()
        Next
    End Sub

    Private Shared Function Temp(ext As String) As String
        Return IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
    End Function

    ' Types each element and presses Add; "E1:2" then assigns E1 to area 2.
    Private Shared Sub Add(f As Form3, ParamArray names() As String)
        For Each n In names
            f.TextBox1.Text = n.Split(":"c)(0)
            Ui.Click(f.Button1)
        Next
        For i = 0 To names.Length - 1
            If names(i).Contains(":") Then
                Pick(f, f.ListView1.Items.Count - names.Length + i)
                Ui.Choose(f.ComboBox4, CInt(names(i).Split(":"c)(1)))
            End If
        Next
    End Sub

    Private Shared Sub Areas(f As Form3, ParamArray names() As String)
        For Each n In names
            f.TextBox18.Text = n
            Ui.Click(f.Button7)
        Next
    End Sub

    Private Shared Sub Pick(f As Form3, row As Integer)
        Ui.Run(Sub()
                   f.ListView1.Items(row).Focused = True
                   f.ListView1.Items(row).Selected = True
               End Sub)
    End Sub

    Private Shared Function Cells(f As Form3, column As Integer) As String
        Return String.Join(",", f.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) If(r.SubItems.Count > column, r.SubItems(column).Text, "-")))
    End Function

    ' File > New, title, areas and elements, then File > Save; returns the .fof path.
    Private Shared Function Template(f As Form3, title As String, areaNames As String(), ParamArray elements() As String) As String
        Ui.Click(f.NewToolStripMenuItem)
        f.TextBox3.Text = title
        Areas(f, areaNames)
        Add(f, elements)
        Dim p = Temp(".fof")
        Ui.Click(f.SaveToolStripMenuItem, p)
        Return p
    End Function

    ' Opens the blank form, names the candidate and gives row i the mark marks(i) (5 is N).
    Private Shared Sub Fill(f As Form3, p As String, ParamArray marks() As Integer)
        Ui.Click(f.OpenBlankFormToolStripMenuItem, p)
        f.TextBox4.Text = "Sam"
        For i = 0 To marks.Length - 1
            Pick(f, i)
            Ui.Choose(f.ComboBox1, marks(i))
        Next
    End Sub

    Private Shared Sub Comment(f As Form3, row As Integer, text As String)
        Pick(f, row)
        f.TextBox5.Text = text
        Ui.Click(f.Button5)
    End Sub

    <Fact>
    Public Sub NewTemplateTakesElementsDefaultMarkAndAreas()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Add(f, "E1", "E2")
        Ui.Choose(f.ComboBox1, 5)
        Areas(f, "Safety", "Radio")
        Pick(f, 1)
        Ui.Choose(f.ComboBox4, 1)
        Assert.Equal("E1,E2", Cells(f, 0))
        Assert.Equal("N,N", Cells(f, 1))
        Assert.Equal("Radio", f.ListView1.Items(1).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub DeleteInsertAndChangeElements()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Add(f, "A", "B", "C")
        Pick(f, 1)
        Ui.Click(f.Button2, "Yes")
        Pick(f, 0)
        Ui.Click(f.Button3, "X")
        Pick(f, 2)
        Ui.Click(f.Button4, "Z")
        Assert.Equal("X,A,Z", Cells(f, 0))
    End Sub

    <Fact>
    Public Sub SavedTemplateReadsBackInEditForm()
        Dim f = Open()
        Dim p = Template(f, "Drive", {"A", "B"}, "E1", "E2:1")
        Ui.Click(f.NewToolStripMenuItem)
        Ui.Click(f.EditFormToolStripMenuItem, p)
        Assert.Equal("Drive", f.TextBox3.Text)
        Assert.Equal("E1,E2", Cells(f, 0))
        Assert.Equal("A,B", Cells(f, 2))
        Assert.Equal({"A", "B"}, f.ComboBox4.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub CompletedFormSavesAndOpensReadOnly()
        Dim f = Open()
        Fill(f, Template(f, "Drive", {}, "E1", "E2"), 3, 5)
        Comment(f, 1, "late")
        Dim c = Temp(".cof")
        Ui.Click(f.SaveCompletedFormToolStripMenuItem, "Yes", c)
        Ui.Click(f.NewToolStripMenuItem)
        Ui.Click(f.OpenToolStripMenuItem, c)
        Assert.Equal("Sam", f.TextBox4.Text)
        Assert.Equal("3,N", Cells(f, 1))
        Assert.Equal(",late", Cells(f, 2))
        Assert.False(f.TextBox4.Enabled)
        Assert.True(f.PrintToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub PrintFormAndAdditionalComments()
        Dim f = Open()
        Dim p = Template(f, "Drive", {}, Enumerable.Range(1, 31).Select(Function(i) "E" & i).ToArray())
        Fill(f, p, 4)
        f.TextBox16.Text = "Good drive"
        Ui.Click(f.SaveCompletedFormToolStripMenuItem, "Yes", Temp(".cof"))
        Assert.Equal(2, Ui.Printed(f.PrintDocument3, f.FormToolStripMenuItem).Length)
        Assert.Single(Ui.Printed(f.PrintDocument2, f.AdditionalCommentsToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub ImportReadsTheListForm6Saved()
        Dim f = Open()
        Ui.Click(f.CreateEditToolStripMenuItem)
        Dim g = Application.OpenForms.OfType(Of Form6)().Single()
        g.TextBox1.Text = "Driving"
        For Each n In {"Brakes", "Mirrors"}
            g.TextBox2.Text = n
            Ui.Click(g.Button1)
        Next
        Dim e = Temp(".ele")
        Ui.Click(g.Button5, e)
        g.Close()
        Ui.Click(f.ImportToolStripMenuItem, e)
        Assert.Equal({"Brakes", "Mirrors"}, f.ComboBox3.Items.Cast(Of String)())
        Assert.Equal("Driving", f.Title)
        Ui.Choose(f.ComboBox3, 1)
        Assert.Equal("Mirrors", f.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub Form6OpensAListAndRemovesAnElement()
        Dim f = Open()
        Ui.Click(f.CreateEditToolStripMenuItem)
        Dim g = Application.OpenForms.OfType(Of Form6)().Single()
        Dim e = Temp(".ele")
        IO.File.WriteAllText(e, "3,""A"",""B"",""C"",""Sea"",")
        Ui.Click(g.Button4, e)
        Assert.Equal("Sea", g.TextBox1.Text)
        g.ListBox1.SelectedIndex = 1
        Ui.Click(g.Button2)
        Dim e2 = Temp(".ele")
        Ui.Click(g.Button5, e2)
        Ui.Click(g.Button3)
        Assert.Equal(0, g.ListBox1.Items.Count)
        Ui.Click(g.Button4, e2)
        Assert.Equal({"A", "C"}, g.ListBox1.Items.Cast(Of String)())
        g.Close()
    End Sub

    <Fact>
    Public Sub LaptopAndDesktopFormatsSetTheListHeight()
        Dim f = Open()
        Ui.Click(f.DesktopFormatToolStripMenuItem)
        Assert.Equal(755, f.ListView1.Height)
        Ui.Click(f.LaptopFormatToolStripMenuItem)
        Assert.Equal(480, f.ListView1.Height)
    End Sub

    <Fact>
    Public Sub AnalysisShowsTheCurrentFiguresInForm9()
        Dim f = Open()
        Fill(f, Template(f, "Drive", {"A", "B"}, "E1:1", "E2:0", "E3:1"), 4, 5, 2)
        Ui.Click(f.AnalysisToolStripMenuItem)
        Dim w = Application.OpenForms.OfType(Of Form9)().Single()
        Dim rows = Function() String.Join("|", w.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) String.Join(",", r.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))))
        Assert.Equal("A,0,0,,0,1,1|B,6,8,75%,2,0,2", rows())
        Pick(f, 2)
        Ui.Choose(f.ComboBox1, 4)
        Ui.Click(f.AnalysisToolStripMenuItem)
        Assert.Equal("A,0,0,,0,1,1|B,8,8,100%,2,0,2", rows())
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim f = Open()
        Ui.Click(f.ExitToolStripMenuItem)
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub RemovingTheSelectedAreaKeepsTheOthers()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Areas(f, "A", "B", "C")
        Add(f, "E1:0", "E2:2")
        Ui.Choose(f.ComboBox4, 0)
        Ui.Click(f.Button10, "Yes")
        Assert.Equal({"B", "C"}, f.ComboBox4.Items.Cast(Of String)())
        Assert.Equal(",C", Cells(f, 2))
    End Sub

    <Fact>
    Public Sub ElementsOfARemovedAreaStayUsable()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Areas(f, "A", "B")
        Add(f, "E1:1", "E2:0", "E3")
        Ui.Click(f.Button10, "Yes")
        Ui.Choose(f.ComboBox1, 2)
        Pick(f, 2)
        Ui.Click(f.Button2, "Yes")
        Dim p = Temp(".fof")
        Ui.Click(f.SaveToolStripMenuItem, p)
        Ui.Click(f.EditFormToolStripMenuItem, p)
        Assert.Equal("B,", Cells(f, 2))
    End Sub

    <Fact>
    Public Sub NoAreaElementsStayOutOfTheAnalysis()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Areas(f, "A", "B")
        Add(f, "E1:1", "E2:0")
        Ui.Click(f.Button3, "X")
        Ui.Click(f.Button10, "Yes")
        Dim p = Temp(".fof")
        Ui.Click(f.SaveToolStripMenuItem, p)
        Fill(f, p)
        Ui.Click(f.AnalysisToolStripMenuItem)
        Dim w = Application.OpenForms.OfType(Of Form9)().Single()
        Assert.Equal("B", Assert.Single(w.ListView1.Items.Cast(Of ListViewItem)()).Text)
        Assert.Equal("1", w.ListView1.Items(0).SubItems(6).Text)
    End Sub

    <Fact>
    Public Sub LoadingAndNewReplaceTheAreaList()
        Dim f = Open()
        Dim p = Template(f, "Drive", {"A", "B"}, "E1")
        Ui.Click(f.EditFormToolStripMenuItem, p)
        Assert.Equal(2, f.ComboBox4.Items.Count)
        Ui.Click(f.OpenBlankFormToolStripMenuItem, p)
        Assert.Equal(2, f.ComboBox4.Items.Count)
        Ui.Click(f.NewToolStripMenuItem)
        Assert.Equal(0, f.ComboBox4.Items.Count)
    End Sub

    <Fact>
    Public Sub NewTemplateStartsWithoutOldComments()
        Dim f = Open()
        Fill(f, Template(f, "Drive", {}, "E1"))
        Comment(f, 0, "old")
        Dim p = Template(f, "Next", {}, "N1")
        Ui.Click(f.OpenBlankFormToolStripMenuItem, p)
        Assert.Equal("", f.ListView1.Items(0).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub DeleteAndInsertMoveTheComments()
        Dim f = Open()
        Ui.Click(f.OpenBlankFormToolStripMenuItem, Template(f, "", {}, "E1", "E2", "E3"))
        Comment(f, 2, "c3")
        Pick(f, 0)
        Ui.Click(f.Button2, "Yes")
        Pick(f, 0)
        Assert.Equal(",c3", Cells(f, 2))
        Ui.Click(f.Button3, "X")
        Pick(f, 0)
        Assert.Equal("X,E2,E3", Cells(f, 0))
        Assert.Equal(",,c3", Cells(f, 2))
    End Sub

    <Fact>
    Public Sub NewTemplateIsSavedWithoutTheLastResult()
        Dim f = Open()
        Fill(f, Template(f, "Drive", {}, "E1"))
        f.TextBox10.Text = "Pass"
        Dim p = Template(f, "Next", {}, "N1")
        Ui.Click(f.EditFormToolStripMenuItem, p)
        Assert.Equal("", f.TextBox10.Text)
    End Sub

    <Fact>
    Public Sub EmptyFormPrintsAndRemoveAreaWantsAChoice()
        Dim f = Open()
        Ui.Click(f.NewToolStripMenuItem)
        Areas(f, "A")
        Ui.Click(f.Button10)
        Assert.Equal({"A"}, f.ComboBox4.Items.Cast(Of String)())
        Fill(f, Template(f, "Empty", {}))
        Ui.Click(f.SaveCompletedFormToolStripMenuItem, "Yes", Temp(".cof"))
        Assert.Single(Ui.Printed(f.PrintDocument3, f.FormToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub ElementsAddedWhileFillingAreCountedAndSaved()
        Dim f = Open()
        Ui.Click(f.OpenBlankFormToolStripMenuItem, Template(f, "", {"A"}, "E1:0"))
        Pick(f, 0)
        Add(f, "E2")
        Ui.Click(f.AnalysisToolStripMenuItem)
        Dim w = Application.OpenForms.OfType(Of Form9)().Single()
        Assert.Equal("2", w.ListView1.Items(0).SubItems(6).Text)
        f.TextBox5.Text = "ok"
        Ui.Click(f.Button5)
        Assert.Equal("E1,E2", Cells(f, 0))
        Pick(f, 0)
        Ui.Click(f.Button3, "X")
        Dim c = Temp(".cof")
        Ui.Click(f.SaveCompletedFormToolStripMenuItem, "Yes", c)
        Ui.Click(f.OpenToolStripMenuItem, c)
        Assert.Equal("X,E1,E2", Cells(f, 0))
    End Sub
End Class
