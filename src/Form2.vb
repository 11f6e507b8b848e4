' Form1's "Details" menu shows this window.
Public Class Form2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "Details"
    End Sub
End Class
