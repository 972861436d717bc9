Public Class UserControl1

  Private marked As Boolean

  ''' <summary>
  ''' Selected or not: a selected thumbnail is framed in blue.
  ''' </summary>
  Public Property Selected() As Boolean
    Get
      Return marked
    End Get
    Set(ByVal value As Boolean)
      marked = value
      If value Then
        BackColor = Color.RoyalBlue
      Else
        BackColor = Color.FromArgb(32, 32, 32)
      End If
    End Set
  End Property

  ' In Selecting Mode a click selects the thumbnail and a second click unselects it.
  Private Sub UserControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click, PictureBox1.Click, Label1.Click
    If CType(FindForm(), Dialog2).selectingMode = False Then Exit Sub
    If Selected Then
      AccessibleName = "a"
      AccessibleDefaultActionDescription = "z"
      Selected = False
    Else
      AccessibleName = "b"
      Selected = True
    End If
  End Sub

  ' In Sorting Mode a thumbnail is dragged onto another to take its place.
  Private Sub UserControl1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, PictureBox1.MouseDown, Label1.MouseDown
    If CType(FindForm(), Dialog2).selectingMode = False Then DoDragDrop(Me, DragDropEffects.Move)
  End Sub

  Private Sub UserControl1_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter, PictureBox1.DragEnter, Label1.DragEnter
    If e.Data.GetDataPresent(GetType(UserControl1)) Then e.Effect = DragDropEffects.Move
  End Sub

  Private Sub UserControl1_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop, PictureBox1.DragDrop, Label1.DragDrop
    Dim moved As UserControl1 = e.Data.GetData(GetType(UserControl1))
    Parent.Controls.SetChildIndex(moved, Parent.Controls.GetChildIndex(Me))
  End Sub
End Class
