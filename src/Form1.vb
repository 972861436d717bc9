Public Class Form1

  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
      ListBox1.Items.AddRange(OpenFileDialog1.FileNames)
    End If
  End Sub

  ' A new dialog on each open, so that it lists each photo once and starts in Sorting Mode.
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    Using dlg As New Dialog2
      dlg.ShowDialog(Me)
    End Using
  End Sub
End Class
