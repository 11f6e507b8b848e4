Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListViewPrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrintDocument12 As Printing.PrintDocument
    Friend WithEvents PrintDocument13 As Printing.PrintDocument
End Class
