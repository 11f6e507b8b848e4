''' <summary>
''' Shows a help picture chosen from a drop-down list, and closes when the button is pressed; the
''' list's selected position alone decides which embedded resource image appears.
''' </summary>
Public Class Form7
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The picture box becomes visible on every selection change, even at index -1 or above 9,
        ' where no branch matches and the previous image stays.
        PictureBox1.Visible = True
        ' Images are matched to indexes by list order, so reordering or inserting items shifts the
        ' mapping; for example, index 4 shows Scheduling2.
        If ComboBox1.SelectedIndex = 0 Then PictureBox1.Image = My.Resources.SettingUp
        If ComboBox1.SelectedIndex = 1 Then PictureBox1.Image = My.Resources.Changename
        If ComboBox1.SelectedIndex = 2 Then PictureBox1.Image = My.Resources.Enteringdates
        If ComboBox1.SelectedIndex = 3 Then PictureBox1.Image = My.Resources.Other
        If ComboBox1.SelectedIndex = 4 Then PictureBox1.Image = My.Resources.Scheduling2
        If ComboBox1.SelectedIndex = 5 Then PictureBox1.Image = My.Resources.Reviewingx
        If ComboBox1.SelectedIndex = 6 Then PictureBox1.Image = My.Resources.Creatingforms
        If ComboBox1.SelectedIndex = 7 Then PictureBox1.Image = My.Resources.Quizfunctionsx
        If ComboBox1.SelectedIndex = 8 Then PictureBox1.Image = My.Resources.Rostering6
        If ComboBox1.SelectedIndex = 9 Then PictureBox1.Image = My.Resources.Additional
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub
End Class
