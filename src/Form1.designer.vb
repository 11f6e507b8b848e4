Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ContextMenuStrip4 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StatusToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetAllToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialDateEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllowInitialDateEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllowNormalDateEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddNameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddItemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditNameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditItemToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeValidityPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewOverdueScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewUpcomingScheduleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewAllCurrentSchedulingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLicenseCopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewNameDueDatesByItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAllSchedulesRemindersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewExpiredItemsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReviewWithinDateRangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatAmberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuestionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnlockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip6 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CriteriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SseeSchedulingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ListView4 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CriteriaToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListViewPrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument3 = New System.Drawing.Printing.PrintDocument()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ListView3 = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PrintDocument4 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument5 = New System.Drawing.Printing.PrintDocument()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.PrintDocument6 = New System.Drawing.Printing.PrintDocument()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CriteriaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcludeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.ListView5 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip5 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BuildToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewFromDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewStartDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnFilterAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetRosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PrintDocument7 = New System.Drawing.Printing.PrintDocument()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip3 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDocument8 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument9 = New System.Drawing.Printing.PrintDocument()
        Me.ListView6 = New System.Windows.Forms.ListView()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip7 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument10 = New System.Drawing.Printing.PrintDocument()
        Me.ListView7 = New System.Windows.Forms.ListView()
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip8 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CriteriaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument11 = New System.Drawing.Printing.PrintDocument()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.PrintDocument12 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument13 = New System.Drawing.Printing.PrintDocument()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.ContextMenuStrip4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuStrip5.SuspendLayout()
        Me.ContextMenuStrip7.SuspendLayout()
        Me.ContextMenuStrip8.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(23, 192)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.RightToLeftLayout = True
        Me.ListView1.Size = New System.Drawing.Size(1765, 790)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ComboBox1
        '
        Me.ComboBox1.AllowDrop = True
        Me.ComboBox1.ContextMenuStrip = Me.ContextMenuStrip3
        Me.ComboBox1.DropDownHeight = 600
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(61, 75)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(288, 28)
        Me.ComboBox1.TabIndex = 2
        Me.ComboBox1.Text = "Choose name"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem, Me.ResetAllToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(123, 48)
        '
        'StatusToolStripMenuItem
        '
        Me.StatusToolStripMenuItem.Name = "StatusToolStripMenuItem"
        Me.StatusToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.StatusToolStripMenuItem.Text = "Status"
        '
        'ResetAllToolStripMenuItem
        '
        Me.ResetAllToolStripMenuItem.Name = "ResetAllToolStripMenuItem"
        Me.ResetAllToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ResetAllToolStripMenuItem.Text = "Reset All "
        '
        'ComboBox2
        '
        Me.ComboBox2.ContextMenuStrip = Me.ContextMenuStrip4
        Me.ComboBox2.DropDownHeight = 600
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.IntegralHeight = False
        Me.ComboBox2.Location = New System.Drawing.Point(562, 75)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(270, 28)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Text = "Choose item"
        '
        'ContextMenuStrip4
        '
        Me.ContextMenuStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusToolStripMenuItem1, Me.ResetAllToolStripMenuItem1})
        Me.ContextMenuStrip4.Name = "ContextMenuStrip4"
        Me.ContextMenuStrip4.Size = New System.Drawing.Size(120, 48)
        '
        'StatusToolStripMenuItem1
        '
        Me.StatusToolStripMenuItem1.Name = "StatusToolStripMenuItem1"
        Me.StatusToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.StatusToolStripMenuItem1.Text = "Status"
        '
        'ResetAllToolStripMenuItem1
        '
        Me.ResetAllToolStripMenuItem1.Name = "ResetAllToolStripMenuItem1"
        Me.ResetAllToolStripMenuItem1.Size = New System.Drawing.Size(119, 22)
        Me.ResetAllToolStripMenuItem1.Text = "Reset All"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(1015, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Date Completed"
        Me.Label3.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(1018, 98)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 46)
        Me.Button1.TabIndex = 7
        Me.Button1.TabStop = False
        Me.Button1.Text = "Enter / Approve"
        Me.ToolTip1.SetToolTip(Me.Button1, "Approve ")
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(1018, 67)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(127, 26)
        Me.DateTimePicker1.TabIndex = 14
        Me.DateTimePicker1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.DetailsToolStripMenuItem, Me.CreateToolStripMenuItem, Me.InitialEntryToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.TaskListToolStripMenuItem, Me.RosterToolStripMenuItem, Me.QuestionsToolStripMenuItem, Me.UnlockToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1555, 24)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.NewToolStripMenuItem, Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'DetailsToolStripMenuItem
        '
        Me.DetailsToolStripMenuItem.Name = "DetailsToolStripMenuItem"
        Me.DetailsToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.DetailsToolStripMenuItem.Text = "Details"
        '
        'CreateToolStripMenuItem
        '
        Me.CreateToolStripMenuItem.Name = "CreateToolStripMenuItem"
        Me.CreateToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.CreateToolStripMenuItem.Text = "Forms"
        '
        'InitialEntryToolStripMenuItem
        '
        Me.InitialEntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitialDateEntryToolStripMenuItem, Me.AllowInitialDateEntryToolStripMenuItem, Me.AllowNormalDateEntryToolStripMenuItem, Me.AddNameToolStripMenuItem1, Me.AddItemToolStripMenuItem1, Me.EditNameToolStripMenuItem1, Me.EditItemToolStripMenuItem1, Me.ChangeValidityPeriodToolStripMenuItem, Me.ReviewOverdueScheduleToolStripMenuItem, Me.ReviewUpcomingScheduleToolStripMenuItem, Me.ReviewAllCurrentSchedulingToolStripMenuItem, Me.PrintLicenseCopyToolStripMenuItem, Me.ReviewNameDueDatesByItemToolStripMenuItem, Me.ClearAllSchedulesRemindersToolStripMenuItem, Me.ReviewExpiredItemsToolStripMenuItem, Me.ReviewWithinDateRangeToolStripMenuItem})
        Me.InitialEntryToolStripMenuItem.Name = "InitialEntryToolStripMenuItem"
        Me.InitialEntryToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.InitialEntryToolStripMenuItem.Text = "Actions"
        '
        'InitialDateEntryToolStripMenuItem
        '
        Me.InitialDateEntryToolStripMenuItem.Name = "InitialDateEntryToolStripMenuItem"
        Me.InitialDateEntryToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.InitialDateEntryToolStripMenuItem.Text = "Initial Date Entry"
        '
        'AllowInitialDateEntryToolStripMenuItem
        '
        Me.AllowInitialDateEntryToolStripMenuItem.Name = "AllowInitialDateEntryToolStripMenuItem"
        Me.AllowInitialDateEntryToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.AllowInitialDateEntryToolStripMenuItem.Text = "Modify Date Entry"
        '
        'AllowNormalDateEntryToolStripMenuItem
        '
        Me.AllowNormalDateEntryToolStripMenuItem.Name = "AllowNormalDateEntryToolStripMenuItem"
        Me.AllowNormalDateEntryToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.AllowNormalDateEntryToolStripMenuItem.Text = "Allow Normal Date Entry"
        '
        'AddNameToolStripMenuItem1
        '
        Me.AddNameToolStripMenuItem1.Name = "AddNameToolStripMenuItem1"
        Me.AddNameToolStripMenuItem1.Size = New System.Drawing.Size(359, 22)
        Me.AddNameToolStripMenuItem1.Text = "Add Name"
        '
        'AddItemToolStripMenuItem1
        '
        Me.AddItemToolStripMenuItem1.Name = "AddItemToolStripMenuItem1"
        Me.AddItemToolStripMenuItem1.Size = New System.Drawing.Size(359, 22)
        Me.AddItemToolStripMenuItem1.Text = "Add Item"
        '
        'EditNameToolStripMenuItem1
        '
        Me.EditNameToolStripMenuItem1.Name = "EditNameToolStripMenuItem1"
        Me.EditNameToolStripMenuItem1.Size = New System.Drawing.Size(359, 22)
        Me.EditNameToolStripMenuItem1.Text = "Edit Name"
        '
        'EditItemToolStripMenuItem1
        '
        Me.EditItemToolStripMenuItem1.Name = "EditItemToolStripMenuItem1"
        Me.EditItemToolStripMenuItem1.Size = New System.Drawing.Size(359, 22)
        Me.EditItemToolStripMenuItem1.Text = "Edit Item"
        '
        'ChangeValidityPeriodToolStripMenuItem
        '
        Me.ChangeValidityPeriodToolStripMenuItem.Name = "ChangeValidityPeriodToolStripMenuItem"
        Me.ChangeValidityPeriodToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ChangeValidityPeriodToolStripMenuItem.Text = "Change Validity Period"
        '
        'ReviewOverdueScheduleToolStripMenuItem
        '
        Me.ReviewOverdueScheduleToolStripMenuItem.Name = "ReviewOverdueScheduleToolStripMenuItem"
        Me.ReviewOverdueScheduleToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewOverdueScheduleToolStripMenuItem.Text = "Review Overdue Schedules / Reminders"
        '
        'ReviewUpcomingScheduleToolStripMenuItem
        '
        Me.ReviewUpcomingScheduleToolStripMenuItem.Name = "ReviewUpcomingScheduleToolStripMenuItem"
        Me.ReviewUpcomingScheduleToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewUpcomingScheduleToolStripMenuItem.Text = "Review Upcoming Schedule / Reminder Requirements"
        '
        'ReviewAllCurrentSchedulingToolStripMenuItem
        '
        Me.ReviewAllCurrentSchedulingToolStripMenuItem.Name = "ReviewAllCurrentSchedulingToolStripMenuItem"
        Me.ReviewAllCurrentSchedulingToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewAllCurrentSchedulingToolStripMenuItem.Text = "Review All Current Schedules / Reminders"
        '
        'PrintLicenseCopyToolStripMenuItem
        '
        Me.PrintLicenseCopyToolStripMenuItem.Enabled = False
        Me.PrintLicenseCopyToolStripMenuItem.Name = "PrintLicenseCopyToolStripMenuItem"
        Me.PrintLicenseCopyToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.PrintLicenseCopyToolStripMenuItem.Text = "Review Item Due Dates For Name"
        '
        'ReviewNameDueDatesByItemToolStripMenuItem
        '
        Me.ReviewNameDueDatesByItemToolStripMenuItem.Enabled = False
        Me.ReviewNameDueDatesByItemToolStripMenuItem.Name = "ReviewNameDueDatesByItemToolStripMenuItem"
        Me.ReviewNameDueDatesByItemToolStripMenuItem.ShowShortcutKeys = False
        Me.ReviewNameDueDatesByItemToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewNameDueDatesByItemToolStripMenuItem.Text = "Review Due Dates For Item By Name"
        '
        'ClearAllSchedulesRemindersToolStripMenuItem
        '
        Me.ClearAllSchedulesRemindersToolStripMenuItem.Name = "ClearAllSchedulesRemindersToolStripMenuItem"
        Me.ClearAllSchedulesRemindersToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ClearAllSchedulesRemindersToolStripMenuItem.Text = "Clear all Schedules / Reminders / Comments"
        '
        'ReviewExpiredItemsToolStripMenuItem
        '
        Me.ReviewExpiredItemsToolStripMenuItem.Name = "ReviewExpiredItemsToolStripMenuItem"
        Me.ReviewExpiredItemsToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewExpiredItemsToolStripMenuItem.Text = "Review Expired Items"
        '
        'ReviewWithinDateRangeToolStripMenuItem
        '
        Me.ReviewWithinDateRangeToolStripMenuItem.Name = "ReviewWithinDateRangeToolStripMenuItem"
        Me.ReviewWithinDateRangeToolStripMenuItem.Size = New System.Drawing.Size(359, 22)
        Me.ReviewWithinDateRangeToolStripMenuItem.Text = "Review Within Date Range"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormatAmberToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'FormatAmberToolStripMenuItem
        '
        Me.FormatAmberToolStripMenuItem.Name = "FormatAmberToolStripMenuItem"
        Me.FormatAmberToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.FormatAmberToolStripMenuItem.Text = "Format Amber"
        '
        'TaskListToolStripMenuItem
        '
        Me.TaskListToolStripMenuItem.Name = "TaskListToolStripMenuItem"
        Me.TaskListToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.TaskListToolStripMenuItem.Text = "Task List"
        '
        'RosterToolStripMenuItem
        '
        Me.RosterToolStripMenuItem.Enabled = True
        Me.RosterToolStripMenuItem.Name = "RosterToolStripMenuItem"
        Me.RosterToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.RosterToolStripMenuItem.Text = "Rostering"
        '
        'QuestionsToolStripMenuItem
        '
        Me.QuestionsToolStripMenuItem.Name = "QuestionsToolStripMenuItem"
        Me.QuestionsToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.QuestionsToolStripMenuItem.Text = "Quiz"
        '
        'UnlockToolStripMenuItem
        '
        Me.UnlockToolStripMenuItem.Name = "UnlockToolStripMenuItem"
        Me.UnlockToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.UnlockToolStripMenuItem.Text = "Unlock"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'Button16
        '
        Me.Button16.Enabled = False
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(24, 151)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(129, 37)
        Me.Button16.TabIndex = 28
        Me.Button16.Text = "SEARCH"
        Me.Button16.UseVisualStyleBackColor = True
        Me.Button16.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(316, 162)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(127, 26)
        Me.TextBox1.TabIndex = 29
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(61, 34)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(438, 26)
        Me.TextBox2.TabIndex = 1
        '
        'ListView2
        '
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip6
        Me.ListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(61, 70)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(1300, 930)
        Me.ListView2.TabIndex = 31
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Visible = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Due"
        Me.ColumnHeader1.Width = 474
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Scheduled Trainer and Details"
        Me.ColumnHeader2.Width = 832
        '
        'ContextMenuStrip6
        '
        Me.ContextMenuStrip6.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CriteriaToolStripMenuItem, Me.SseeSchedulingToolStripMenuItem, Me.PrintToolStripMenuItem4})
        Me.ContextMenuStrip6.Name = "ContextMenuStrip6"
        Me.ContextMenuStrip6.Size = New System.Drawing.Size(155, 70)
        '
        'CriteriaToolStripMenuItem
        '
        Me.CriteriaToolStripMenuItem.Name = "CriteriaToolStripMenuItem"
        Me.CriteriaToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.CriteriaToolStripMenuItem.Text = "Criteria"
        '
        'SseeSchedulingToolStripMenuItem
        '
        Me.SseeSchedulingToolStripMenuItem.Name = "SseeSchedulingToolStripMenuItem"
        Me.SseeSchedulingToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SseeSchedulingToolStripMenuItem.Text = "See Scheduling"
        '
        'PrintToolStripMenuItem4
        '
        Me.PrintToolStripMenuItem4.Name = "PrintToolStripMenuItem4"
        Me.PrintToolStripMenuItem4.Size = New System.Drawing.Size(154, 22)
        Me.PrintToolStripMenuItem4.Text = "Print"
        '
        'TextBox3
        '
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(460, 161)
        Me.TextBox3.MaxLength = 80
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(791, 26)
        Me.TextBox3.TabIndex = 33
        Me.TextBox3.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(1626, 116)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(78, 25)
        Me.Button18.TabIndex = 35
        Me.Button18.Text = "Print "
        Me.Button18.UseVisualStyleBackColor = True
        Me.Button18.Visible = False
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button20.Location = New System.Drawing.Point(839, 75)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(78, 28)
        Me.Button20.TabIndex = 38
        Me.Button20.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.Button20, "Cancel Edit")
        Me.Button20.UseVisualStyleBackColor = True
        Me.Button20.Visible = False
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button22.Location = New System.Drawing.Point(1590, 160)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(79, 28)
        Me.Button22.TabIndex = 43
        Me.Button22.TabStop = False
        Me.Button22.Text = "Review"
        Me.ToolTip1.SetToolTip(Me.Button22, "Completed Tasks")
        Me.Button22.UseVisualStyleBackColor = True
        Me.Button22.Visible = False
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.Blue
        Me.Button9.Image = My.Resources.Resources.Schedulingx
        Me.Button9.Location = New System.Drawing.Point(1243, 95)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(64, 64)
        Me.Button9.TabIndex = 18
        Me.Button9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Button9, "Look Forward")
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.Location = New System.Drawing.Point(1081, 95)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(64, 64)
        Me.Button23.TabIndex = 49
        Me.ToolTip1.SetToolTip(Me.Button23, "Completed ")
        Me.Button23.UseVisualStyleBackColor = True
        Me.Button23.Visible = False
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.Color.Blue
        Me.Button13.Image = My.Resources.Resources.Schedulingx
        Me.Button13.Location = New System.Drawing.Point(1551, 40)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(64, 64)
        Me.Button13.TabIndex = 62
        Me.Button13.Text = "s"
        Me.ToolTip1.SetToolTip(Me.Button13, "Review Training Schedule")
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Image = My.Resources.Resources.Edit2
        Me.Button15.Location = New System.Drawing.Point(524, 39)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(32, 32)
        Me.Button15.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Button15, "Change Name of Item")
        Me.Button15.UseVisualStyleBackColor = True
        Me.Button15.Visible = False
        '
        'Button14
        '
        Me.Button14.Enabled = False
        Me.Button14.Image = My.Resources.Resources.Edit2
        Me.Button14.Location = New System.Drawing.Point(23, 39)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(32, 32)
        Me.Button14.TabIndex = 25
        Me.Button14.Text = ","
        Me.ToolTip1.SetToolTip(Me.Button14, "Change Name")
        Me.Button14.UseVisualStyleBackColor = True
        Me.Button14.Visible = False
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = My.Resources.Resources.Insert
        Me.Button7.Location = New System.Drawing.Point(524, 105)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(32, 32)
        Me.Button7.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.Button7, "Insert Item")
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = My.Resources.Resources.Insert
        Me.Button6.Location = New System.Drawing.Point(23, 105)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 32)
        Me.Button6.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.Button6, "Insert Name")
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = My.Resources.Resources.Remove
        Me.Button4.Location = New System.Drawing.Point(524, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 32)
        Me.Button4.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.Button4, "Remove Item")
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.Remove
        Me.Button3.Location = New System.Drawing.Point(23, 72)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 32)
        Me.Button3.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.Button3, "Remove Name")
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources.Resources.Add
        Me.Button2.Location = New System.Drawing.Point(23, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.Button2, "Add Name")
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = My.Resources.Resources.Add
        Me.Button5.Location = New System.Drawing.Point(524, 72)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(32, 32)
        Me.Button5.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.Button5, "Add Item")
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button45
        '
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.Location = New System.Drawing.Point(773, 38)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(44, 28)
        Me.Button45.TabIndex = 104
        Me.Button45.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.Button45, "View Roster From Selected Date")
        Me.Button45.UseVisualStyleBackColor = True
        Me.Button45.Visible = False
        '
        'Button47
        '
        Me.Button47.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button47.Location = New System.Drawing.Point(838, 75)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(44, 28)
        Me.Button47.TabIndex = 108
        Me.Button47.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.Button47, "View Roster From Selected Date")
        Me.Button47.UseVisualStyleBackColor = True
        Me.Button47.Visible = False
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.Location = New System.Drawing.Point(820, 27)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(44, 28)
        Me.Button50.TabIndex = 111
        Me.Button50.Text = "F>"
        Me.ToolTip1.SetToolTip(Me.Button50, "View Roster From Selected Date")
        Me.Button50.UseVisualStyleBackColor = True
        Me.Button50.Visible = False
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button48.Location = New System.Drawing.Point(355, 75)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(55, 28)
        Me.Button48.TabIndex = 109
        Me.Button48.Text = ">>"
        Me.ToolTip2.SetToolTip(Me.Button48, "Filter name")
        Me.Button48.UseVisualStyleBackColor = True
        Me.Button48.Visible = False
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button19.Location = New System.Drawing.Point(355, 76)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(78, 28)
        Me.Button19.TabIndex = 37
        Me.Button19.Text = "Cancel"
        Me.Button19.UseVisualStyleBackColor = True
        Me.Button19.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(28, 181)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 20)
        Me.Label1.TabIndex = 36
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(586, 37)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(94, 24)
        Me.Button21.TabIndex = 39
        Me.Button21.Text = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        Me.Button21.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(167, 162)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(127, 26)
        Me.TextBox4.TabIndex = 40
        Me.TextBox4.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(163, 137)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 20)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Was completed:"
        Me.Label2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(312, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 20)
        Me.Label4.TabIndex = 42
        Me.Label4.Text = "Is due:"
        Me.Label4.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(1180, 67)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(127, 26)
        Me.DateTimePicker2.TabIndex = 45
        Me.DateTimePicker2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1176, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 20)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "To"
        Me.Label5.Visible = False
        '
        'ListView4
        '
        Me.ListView4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader13})
        Me.ListView4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView4.Location = New System.Drawing.Point(61, 70)
        Me.ListView4.Name = "ListView4"
        Me.ListView4.Size = New System.Drawing.Size(1300, 930)
        Me.ListView4.TabIndex = 47
        Me.ListView4.UseCompatibleStateImageBehavior = False
        Me.ListView4.View = System.Windows.Forms.View.Details
        Me.ListView4.Visible = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Candidate "
        Me.ColumnHeader5.Width = 385
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Item"
        Me.ColumnHeader6.Width = 148
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Date Completed"
        Me.ColumnHeader7.Width = 149
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "Trainer and Details"
        Me.ColumnHeader13.Width = 331
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CriteriaToolStripMenuItem3, Me.ListViewPrintToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(113, 48)
        '
        'CriteriaToolStripMenuItem3
        '
        Me.CriteriaToolStripMenuItem3.Name = "CriteriaToolStripMenuItem3"
        Me.CriteriaToolStripMenuItem3.Size = New System.Drawing.Size(112, 22)
        Me.CriteriaToolStripMenuItem3.Text = "Criteria"
        '
        'ListViewPrintToolStripMenuItem
        '
        Me.ListViewPrintToolStripMenuItem.Name = "ListViewPrintToolStripMenuItem"
        Me.ListViewPrintToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.ListViewPrintToolStripMenuItem.Text = "Print"
        '
        'Button26
        '
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(1621, 34)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(78, 25)
        Me.Button26.TabIndex = 52
        Me.Button26.Text = "Print"
        Me.Button26.UseVisualStyleBackColor = True
        Me.Button26.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 20
        Me.ListBox2.Location = New System.Drawing.Point(124, 161)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(1169, 684)
        Me.ListBox2.TabIndex = 54
        Me.ListBox2.Visible = False
        '
        'Button25
        '
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(1180, 37)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(108, 28)
        Me.Button25.TabIndex = 55
        Me.Button25.Text = "CRITERIA"
        Me.Button25.UseVisualStyleBackColor = True
        Me.Button25.Visible = False
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.Color.Green
        Me.Button29.Location = New System.Drawing.Point(1018, 98)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(156, 46)
        Me.Button29.TabIndex = 58
        Me.Button29.Text = "ENTER DATE"
        Me.Button29.UseVisualStyleBackColor = True
        Me.Button29.Visible = False
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(1626, 72)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(78, 25)
        Me.Button8.TabIndex = 59
        Me.Button8.Text = "Print"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(1298, 37)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(63, 28)
        Me.Button12.TabIndex = 61
        Me.Button12.Text = "Done"
        Me.Button12.UseVisualStyleBackColor = True
        Me.Button12.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(591, 106)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(99, 20)
        Me.TextBox5.TabIndex = 63
        Me.TextBox5.Visible = False
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.ForeColor = System.Drawing.Color.Red
        Me.Button27.Location = New System.Drawing.Point(1180, 98)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(156, 46)
        Me.Button27.TabIndex = 64
        Me.Button27.TabStop = False
        Me.Button27.Text = "DELETE"
        Me.Button27.UseVisualStyleBackColor = True
        Me.Button27.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(460, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 20)
        Me.Label6.TabIndex = 65
        Me.Label6.Visible = False
        '
        'ListView3
        '
        Me.ListView3.AllowDrop = True
        Me.ListView3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView3.Location = New System.Drawing.Point(306, 131)
        Me.ListView3.Name = "ListView3"
        Me.ListView3.Scrollable = False
        Me.ListView3.Size = New System.Drawing.Size(356, 460)
        Me.ListView3.TabIndex = 66
        Me.ListView3.UseCompatibleStateImageBehavior = False
        Me.ListView3.View = System.Windows.Forms.View.Details
        Me.ListView3.Visible = False
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Item"
        Me.ColumnHeader3.Width = 164
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Due"
        Me.ColumnHeader4.Width = 296
        '
        'Button28
        '
        Me.Button28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button28.Location = New System.Drawing.Point(282, 164)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(98, 22)
        Me.Button28.TabIndex = 67
        Me.Button28.Text = "New Start Date"
        Me.Button28.UseVisualStyleBackColor = True
        Me.Button28.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(694, 35)
        Me.TextBox6.MaxLength = 3
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(54, 26)
        Me.TextBox6.TabIndex = 68
        Me.TextBox6.Visible = False
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(459, 75)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(59, 37)
        Me.Button30.TabIndex = 69
        Me.Button30.Text = "Reset Sched"
        Me.Button30.UseVisualStyleBackColor = True
        Me.Button30.Visible = False
        '
        'Button31
        '
        Me.Button31.Enabled = False
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.Color.Blue
        Me.Button31.Location = New System.Drawing.Point(1018, 98)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(156, 46)
        Me.Button31.TabIndex = 70
        Me.Button31.UseVisualStyleBackColor = True
        Me.Button31.Visible = False
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(1438, 134)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(74, 28)
        Me.Button17.TabIndex = 71
        Me.Button17.Text = "CRIT TRY"
        Me.Button17.UseVisualStyleBackColor = True
        Me.Button17.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Red
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Location = New System.Drawing.Point(124, 161)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(1169, 684)
        Me.ListBox1.TabIndex = 74
        Me.ListBox1.Visible = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CriteriaToolStripMenuItem1, Me.ExcludeToolStripMenuItem, Me.PrintToolStripMenuItem2, Me.CloseToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(116, 92)
        '
        'CriteriaToolStripMenuItem1
        '
        Me.CriteriaToolStripMenuItem1.Name = "CriteriaToolStripMenuItem1"
        Me.CriteriaToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.CriteriaToolStripMenuItem1.Text = "Criteria"
        '
        'ExcludeToolStripMenuItem
        '
        Me.ExcludeToolStripMenuItem.Name = "ExcludeToolStripMenuItem"
        Me.ExcludeToolStripMenuItem.Size = New System.Drawing.Size(115, 22)
        Me.ExcludeToolStripMenuItem.Text = "Exclude"
        '
        'PrintToolStripMenuItem2
        '
        Me.PrintToolStripMenuItem2.Name = "PrintToolStripMenuItem2"
        Me.PrintToolStripMenuItem2.Size = New System.Drawing.Size(115, 22)
        Me.PrintToolStripMenuItem2.Text = "Print"
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(115, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(1276, 160)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 28)
        Me.Button24.TabIndex = 53
        Me.Button24.Text = "Done"
        Me.Button24.UseVisualStyleBackColor = True
        Me.Button24.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(72, 161)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(760, 716)
        Me.TextBox7.TabIndex = 77
        Me.TextBox7.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(73, 126)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 20)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "Task List"
        Me.Label7.Visible = False
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(189, 106)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(138, 19)
        Me.Button36.TabIndex = 81
        Me.Button36.Text = "Reset Datestatus"
        Me.Button36.UseVisualStyleBackColor = True
        Me.Button36.Visible = False
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(1367, 120)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(48, 21)
        Me.Button37.TabIndex = 82
        Me.Button37.Text = "Schedule Report"
        Me.Button37.UseVisualStyleBackColor = True
        Me.Button37.Visible = False
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(932, 38)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(47, 20)
        Me.Button38.TabIndex = 83
        Me.Button38.Text = "REM"
        Me.Button38.UseVisualStyleBackColor = True
        Me.Button38.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.ComboBox3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(870, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(141, 111)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select"
        Me.GroupBox1.Visible = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(40, 74)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(87, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "COMMENT"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(40, 50)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "REMINDER"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(40, 26)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "SCHEDULE"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"1 Day", "1 Week", "2 Weeks", "3 Weeks", "4 Weeks"})
        Me.ComboBox3.Location = New System.Drawing.Point(-32, 97)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(102, 28)
        Me.ComboBox3.TabIndex = 91
        Me.ComboBox3.Text = "Range"
        Me.ComboBox3.Visible = False
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(1468, 95)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(75, 23)
        Me.Button32.TabIndex = 85
        Me.Button32.Text = "Button32"
        Me.Button32.UseVisualStyleBackColor = True
        Me.Button32.Visible = False
        '
        'Button39
        '
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(1018, 99)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(156, 46)
        Me.Button39.TabIndex = 86
        Me.Button39.TabStop = False
        Me.Button39.Text = "DATE DUE"
        Me.Button39.UseVisualStyleBackColor = True
        Me.Button39.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(714, 106)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(125, 199)
        Me.ListBox3.TabIndex = 87
        Me.ListBox3.Visible = False
        '
        'Button35
        '
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Image = My.Resources.Resources.Remove
        Me.Button35.Location = New System.Drawing.Point(662, 130)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(28, 28)
        Me.Button35.TabIndex = 80
        Me.Button35.UseVisualStyleBackColor = True
        Me.Button35.Visible = False
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(834, 160)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 28)
        Me.Button33.TabIndex = 78
        Me.Button33.Text = "Save"
        Me.Button33.UseVisualStyleBackColor = True
        Me.Button33.Visible = False
        '
        'Button34
        '
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Image = My.Resources.Resources.Remove
        Me.Button34.Location = New System.Drawing.Point(1296, 160)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(28, 28)
        Me.Button34.TabIndex = 76
        Me.Button34.TabStop = False
        Me.Button34.UseVisualStyleBackColor = True
        Me.Button34.Visible = False
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.Remove
        Me.Button10.Location = New System.Drawing.Point(1312, 66)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(26, 26)
        Me.Button10.TabIndex = 60
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Image = My.Resources.Resources.Remove
        Me.Button11.Location = New System.Drawing.Point(1524, 35)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(25, 25)
        Me.Button11.TabIndex = 21
        Me.Button11.UseVisualStyleBackColor = True
        Me.Button11.Visible = False
        '
        'Button40
        '
        Me.Button40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.Location = New System.Drawing.Point(562, 157)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(162, 26)
        Me.Button40.TabIndex = 88
        Me.Button40.Text = "Enter Into Roster"
        Me.Button40.UseVisualStyleBackColor = True
        Me.Button40.Visible = False
        '
        'ListView5
        '
        Me.ListView5.ContextMenuStrip = Me.ContextMenuStrip5
        Me.ListView5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView5.GridLines = True
        Me.ListView5.Location = New System.Drawing.Point(24, 220)
        Me.ListView5.Name = "ListView5"
        Me.ListView5.Size = New System.Drawing.Size(1714, 790)
        Me.ListView5.TabIndex = 89
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.Visible = False
        '
        'ContextMenuStrip5
        '
        Me.ContextMenuStrip5.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuildToolStripMenuItem, Me.ViewFromDateToolStripMenuItem, Me.SaveToolStripMenuItem1, Me.NewStartDateToolStripMenuItem, Me.FilterToolStripMenuItem, Me.UnFilterAllToolStripMenuItem, Me.HideToolStripMenuItem, Me.PrintToolStripMenuItem3, Me.ResetRosterToolStripMenuItem})
        Me.ContextMenuStrip5.Name = "ContextMenuStrip5"
        Me.ContextMenuStrip5.Size = New System.Drawing.Size(193, 202)
        '
        'BuildToolStripMenuItem
        '
        Me.BuildToolStripMenuItem.Name = "BuildToolStripMenuItem"
        Me.BuildToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.BuildToolStripMenuItem.Text = "Build / Edit"
        '
        'ViewFromDateToolStripMenuItem
        '
        Me.ViewFromDateToolStripMenuItem.Enabled = False
        Me.ViewFromDateToolStripMenuItem.Name = "ViewFromDateToolStripMenuItem"
        Me.ViewFromDateToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ViewFromDateToolStripMenuItem.Text = "View / Print From date"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(192, 22)
        Me.SaveToolStripMenuItem1.Text = "Save"
        '
        'NewStartDateToolStripMenuItem
        '
        Me.NewStartDateToolStripMenuItem.Name = "NewStartDateToolStripMenuItem"
        Me.NewStartDateToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NewStartDateToolStripMenuItem.Text = "New Start Date"
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.Enabled = False
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.FilterToolStripMenuItem.Text = "Filter"
        '
        'UnFilterAllToolStripMenuItem
        '
        Me.UnFilterAllToolStripMenuItem.Name = "UnFilterAllToolStripMenuItem"
        Me.UnFilterAllToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.UnFilterAllToolStripMenuItem.Text = "Un-Filter All"
        '
        'HideToolStripMenuItem
        '
        Me.HideToolStripMenuItem.Name = "HideToolStripMenuItem"
        Me.HideToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.HideToolStripMenuItem.Text = "Close"
        '
        'PrintToolStripMenuItem3
        '
        Me.PrintToolStripMenuItem3.Name = "PrintToolStripMenuItem3"
        Me.PrintToolStripMenuItem3.Size = New System.Drawing.Size(192, 22)
        Me.PrintToolStripMenuItem3.Text = "Print"
        '
        'ResetRosterToolStripMenuItem
        '
        Me.ResetRosterToolStripMenuItem.Enabled = False
        Me.ResetRosterToolStripMenuItem.Name = "ResetRosterToolStripMenuItem"
        Me.ResetRosterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ResetRosterToolStripMenuItem.Text = "Reset Roster"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(558, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(130, 20)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "Location / Duty"
        Me.Label8.Visible = False
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(562, 125)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(79, 26)
        Me.TextBox8.TabIndex = 92
        Me.TextBox8.Visible = False
        '
        'DateTimePicker3
        '
        Me.DateTimePicker3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker3.Location = New System.Drawing.Point(24, 161)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(127, 26)
        Me.DateTimePicker3.TabIndex = 93
        Me.DateTimePicker3.Visible = False
        '
        'Button41
        '
        Me.Button41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button41.Location = New System.Drawing.Point(159, 163)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(116, 23)
        Me.Button41.TabIndex = 94
        Me.Button41.Text = "Set Roster Start Date"
        Me.Button41.UseVisualStyleBackColor = True
        Me.Button41.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(559, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 20)
        Me.Label9.TabIndex = 95
        Me.Label9.Text = "No. Days"
        Me.Label9.Visible = False
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(355, 107)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(55, 28)
        Me.Button42.TabIndex = 97
        Me.Button42.Text = ">>y"
        Me.Button42.UseVisualStyleBackColor = True
        Me.Button42.Visible = False
        '
        'Button43
        '
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(405, 108)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(44, 28)
        Me.Button43.TabIndex = 98
        Me.Button43.Text = "<<"
        Me.Button43.UseVisualStyleBackColor = True
        Me.Button43.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(94, 188)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(458, 26)
        Me.TextBox10.TabIndex = 99
        Me.TextBox10.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(20, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 20)
        Me.Label10.TabIndex = 100
        Me.Label10.Text = "Roster:"
        Me.Label10.Visible = False
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Red", "Orange", "Yellow", "Green", "Blue", "Violet", "Black"})
        Me.ComboBox4.Location = New System.Drawing.Point(647, 125)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(161, 28)
        Me.ComboBox4.TabIndex = 101
        Me.ComboBox4.Text = "Black"
        Me.ComboBox4.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(647, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(43, 20)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "Text"
        Me.Label11.Visible = False
        '
        'PrintDocument7
        '
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(200, 134)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(75, 23)
        Me.Button44.TabIndex = 103
        Me.Button44.Text = "Button44"
        Me.Button44.UseVisualStyleBackColor = True
        Me.Button44.Visible = False
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(481, 163)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(75, 23)
        Me.Button46.TabIndex = 105
        Me.Button46.Text = "Datestat"
        Me.Button46.UseVisualStyleBackColor = True
        Me.Button46.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 16
        Me.ListBox4.Location = New System.Drawing.Point(1329, 308)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(306, 452)
        Me.ListBox4.TabIndex = 107
        Me.ListBox4.Visible = False
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button49.Location = New System.Drawing.Point(399, 75)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(55, 28)
        Me.Button49.TabIndex = 110
        Me.Button49.Text = "<<"
        Me.ToolTip3.SetToolTip(Me.Button49, "Unfilter Name")
        Me.Button49.UseVisualStyleBackColor = True
        Me.Button49.Visible = False
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.Image = My.Resources.Resources.Remove
        Me.Button51.Location = New System.Drawing.Point(1637, 307)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(28, 28)
        Me.Button51.TabIndex = 112
        Me.Button51.UseVisualStyleBackColor = True
        Me.Button51.Visible = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(1380, 34)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(79, 20)
        Me.TextBox9.TabIndex = 113
        Me.TextBox9.Visible = False
        '
        'ListView6
        '
        Me.ListView6.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView6.ContextMenuStrip = Me.ContextMenuStrip7
        Me.ListView6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView6.Location = New System.Drawing.Point(200, 192)
        Me.ListView6.Name = "ListView6"
        Me.ListView6.Size = New System.Drawing.Size(1021, 545)
        Me.ListView6.TabIndex = 114
        Me.ListView6.UseCompatibleStateImageBehavior = False
        Me.ListView6.View = System.Windows.Forms.View.Details
        Me.ListView6.Visible = False
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Name Training Item and Due Date"
        Me.ColumnHeader8.Width = 327
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Schedule / Reminder"
        Me.ColumnHeader9.Width = 395
        '
        'ContextMenuStrip7
        '
        Me.ContextMenuStrip7.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem, Me.PrintToolStripMenuItem5})
        Me.ContextMenuStrip7.Name = "ContextMenuStrip7"
        Me.ContextMenuStrip7.Size = New System.Drawing.Size(104, 48)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'PrintToolStripMenuItem5
        '
        Me.PrintToolStripMenuItem5.Name = "PrintToolStripMenuItem5"
        Me.PrintToolStripMenuItem5.Size = New System.Drawing.Size(103, 22)
        Me.PrintToolStripMenuItem5.Text = "Print"
        '
        'PrintDocument10
        '
        '
        'ListView7
        '
        Me.ListView7.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.ListView7.ContextMenuStrip = Me.ContextMenuStrip8
        Me.ListView7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView7.Location = New System.Drawing.Point(200, 220)
        Me.ListView7.Name = "ListView7"
        Me.ListView7.Size = New System.Drawing.Size(1300, 545)
        Me.ListView7.TabIndex = 115
        Me.ListView7.UseCompatibleStateImageBehavior = False
        Me.ListView7.View = System.Windows.Forms.View.Details
        Me.ListView7.Visible = False
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Candidate "
        Me.ColumnHeader10.Width = 385
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Item"
        Me.ColumnHeader11.Width = 148
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Date Completed"
        Me.ColumnHeader14.Width = 149
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Trainer and Details"
        Me.ColumnHeader15.Width = 331
        '
        'ContextMenuStrip8
        '
        Me.ContextMenuStrip8.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CriteriaToolStripMenuItem2, Me.HelloToolStripMenuItem})
        Me.ContextMenuStrip8.Name = "ContextMenuStrip8"
        Me.ContextMenuStrip8.Size = New System.Drawing.Size(104, 48)
        '
        'CriteriaToolStripMenuItem2
        '
        Me.CriteriaToolStripMenuItem2.Name = "CriteriaToolStripMenuItem2"
        Me.CriteriaToolStripMenuItem2.Size = New System.Drawing.Size(103, 22)
        Me.CriteriaToolStripMenuItem2.Text = "Print"
        '
        'HelloToolStripMenuItem
        '
        Me.HelloToolStripMenuItem.Name = "HelloToolStripMenuItem"
        Me.HelloToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.HelloToolStripMenuItem.Text = "Close"
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(1380, 78)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(74, 28)
        Me.Button52.TabIndex = 116
        Me.Button52.Text = "CRIT 2"
        Me.Button52.UseVisualStyleBackColor = True
        Me.Button52.Visible = False
        '
        'PrintDocument12
        '
        '
        'PrintDocument13
        '
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(1555, 749)
        Me.Controls.Add(Me.Button52)
        Me.Controls.Add(Me.ListView7)
        Me.Controls.Add(Me.ListView6)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.Button51)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.Button50)
        Me.Controls.Add(Me.Button49)
        Me.Controls.Add(Me.Button48)
        Me.Controls.Add(Me.Button47)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.ListView3)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button46)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.DateTimePicker3)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.ListView5)
        Me.Controls.Add(Me.ListView2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ListView4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Electronic Whiteboard"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.ContextMenuStrip4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip6.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuStrip5.ResumeLayout(False)
        Me.ContextMenuStrip7.ResumeLayout(False)
        Me.ContextMenuStrip8.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
