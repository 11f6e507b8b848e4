Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents InitialEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllowInitialDateEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllowNormalDateEntryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument3 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents AddNameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddItemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditNameToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditItemToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ChangeValidityPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatAmberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLicenseCopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument6 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents ReviewOverdueScheduleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ReviewExpiredItemsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
