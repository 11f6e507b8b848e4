''' <summary>
''' Start-up and window smoke tests. The first builds the main form as the application framework
''' would, calling the non-public OnCreateMainForm by reflection and reading MainForm back, then
''' shows it and expects a welcome message and a visible Unlock item. The others fill the grid from
''' one name and one item, and check that Help, Details and Questions open Form7, Form2 and Form5.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartOpensTheMainWindowAsTheEvaluationVersion()
        Dim app As New Global.Training_Management_System.My.MyApplication()
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Both members are non-public, so NonPublic and Instance flags are needed to reach them.
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        Dim main As Form = app.GetType().GetProperty("MainForm", flags).GetValue(app)
        Ui.Run(Sub() main.Show(), "OK")
        Assert.IsType(Of Form1)(main)
        Assert.Contains("Welcome", Ui.Shown())
        Assert.True(CType(main, Form1).UnlockToolStripMenuItem.Visible)
        main.Close()
    End Sub

    <Fact>
    Public Sub AddNameAndAddItemFillTheGrid()
        Dim main = Ui.MainWindow()
        Ui.AddName(main, "Alice")
        Ui.AddItem(main, "First Aid", 12)
        Assert.Equal("Alice", main.ListView1.Items(0).Text)
        Assert.Equal("First Aid", main.ListView1.Columns(1).Text)
        Assert.Equal(1, main.ComboBox2.Items.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub HelpShowsTheTopicsPicture()
        Dim main = Ui.MainWindow()
        Ui.Click(main.HelpToolStripMenuItem)
        Dim help = Application.OpenForms.OfType(Of Form7)().Single()
        ' The image is cleared first, so the assertion proves that choosing a topic loads a
        ' picture.
        help.PictureBox1.Image = Nothing
        help.ComboBox1.SelectedIndex = 2
        Assert.NotNull(help.PictureBox1.Image)
        help.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub DetailsAndQuizOpenTheirWindows()
        Dim main = Ui.MainWindow()
        Ui.Click(main.DetailsToolStripMenuItem)
        Ui.Click(main.QuestionsToolStripMenuItem)
        Assert.Single(Application.OpenForms.OfType(Of Form2)()).Close()
        Assert.Equal("Quiz", Assert.Single(Application.OpenForms.OfType(Of Form5)()).Text)
        Application.OpenForms.OfType(Of Form5)().Single().Close()
        main.Close()
    End Sub
End Class
