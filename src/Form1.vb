Public Class Form1
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' M31 at start; the defaults loaded below replace what this choice carries across.
        ComboBox6.SelectedIndex = 0
        Com1Max = ComboBox1.Items.Count
        DGV.Rows.Add(16)
        For i As Integer = 0 To 15
            DGV.Item(0, i).Value = i + 1
        Next
        FormDataLoad()
        ReadToLoad()
    End Sub

    ' Each band reads "min-max" in MHz.
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim band() As String = Split(ComboBox1.SelectedItem, "-")
        RXFQMin = band(0)
        RXFQMax = band(1)
    End Sub

    ' Carries the codes of the model left into the one chosen, then shows the chosen model.
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ISKT558 = (ComboBox6.SelectedIndex = 1)
        If ISKT558 Then
            ConvertM31ToKt588()
        Else
            ConvertKt588ToM31()
        End If
        ReadToLoad()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then File_Open(OpenFileDialog1.FileName)
    End Sub

    ' WRITEMIMA puts the password from TextBox1 and TextBox2 into the buffer that is saved.
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            WRITEMIMA()
            File_Save(SaveFileDialog1.FileName)
        End If
    End Sub
End Class
