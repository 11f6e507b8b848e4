' Form1's "Quiz" menu shows this window and captions it; nothing in the program says more of it.
Public Class Form5
    Inherits System.Windows.Forms.Form
End Class
