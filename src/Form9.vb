' Form3's Analysis fills the per-area figures in Module1 and shows this window. My.Forms keeps one
' instance, so the figures are read again each time the window is shown or brought to the front.
Public Class Form9

    Private Sub Form9_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged, Me.Activated
        If Not Me.Visible Then Exit Sub
        ListView1.Items.Clear()
        Dim k As Integer
        For k = 0 To 9
            ' An area is listed when it has a name or holds elements.
            If Comp(k) <> "" OrElse Totalcomp(k) > 0 Then
                Dim Row As ListViewItem = ListView1.Items.Add(Comp(k))
                Row.SubItems.Add(CStr(Compi(k)))
                Row.SubItems.Add(CStr(Possscore(k)))
                If Possscore(k) = 0 Then
                    Row.SubItems.Add("")
                Else
                    Row.SubItems.Add(Format(Compi(k) / Possscore(k), "0%"))
                End If
                Row.SubItems.Add(CStr(Countcomp(k)))
                Row.SubItems.Add(CStr(Incomplete(k)))
                Row.SubItems.Add(CStr(Totalcomp(k)))
            End If
        Next
    End Sub
End Class
