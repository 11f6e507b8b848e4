' Form1's "Quiz" menu shows this window and captions it.
Public Class Form5
    Inherits System.Windows.Forms.Form
End Class
