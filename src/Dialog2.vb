Imports System.Drawing.Printing

Public Class Dialog2

  Public selectingMode As Boolean = False
  Dim BI As Bitmap
  Private os As Integer = 70, ps As Integer = 70
  Public commod As Boolean = False
  Dim thumbnailCount As Integer = 0
  Dim nextPhoto As Integer = 0
  Dim printQueue As New ListBox
  Dim pageMargin As Integer = 65

  Private Sub Dialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    For Each photoPath As String In Form1.ListBox1.Items
      Dim thumbnail As UserControl1 = New UserControl1
      thumbnail.Name = "mans" + thumbnailCount.ToString
      thumbnail.AccessibleDescription = "mans" + thumbnailCount.ToString
      thumbnail.PictureBox1.ImageLocation = photoPath
      ' Drops the first five characters of the file name; a shorter name throws.
      thumbnail.Label1.Text = FileIO.FileSystem.GetName(photoPath).Remove(0, 5)
      FlowLayoutPanel1.Controls.Add(thumbnail)
      FlowLayoutPanel1.Controls("mans" + thumbnailCount.ToString).Tag = thumbnailCount.ToString
      thumbnailCount = thumbnailCount + 1
    Next
  End Sub

  Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

    Dim nothingSelected As Integer = 1

    ' A thumbnail counts as selected when its AccessibleName is "b".
    For Each thumbnail As UserControl1 In FlowLayoutPanel1.Controls
      If thumbnail.AccessibleName = "b" Then
        nothingSelected = 0
      End If
    Next

    If nothingSelected = 0 Then
      If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
        PrintDocument1.DocumentName = Label1.Text
        For Each thumbnail As UserControl1 In FlowLayoutPanel1.Controls
          If thumbnail.AccessibleName = "b" Then
            ' Paths are queued in panel order, which becomes the page order.
            printQueue.Items.Add(thumbnail.PictureBox1.ImageLocation)
          End If
        Next
        PrintDocument1.Print()
      End If
    Else
      MsgBox("There is no photo(s) selected.", MsgBoxStyle.Information)
    End If

  End Sub

  Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

    ' nextPhoto is the index of the next photo in printQueue; each PrintPage call draws exactly one
    ' photo on one page.
    If nextPhoto <> printQueue.Items.Count Then
      Dim im As Bitmap = New Bitmap(printQueue.Items(nextPhoto).ToString)

      If im.Height <= e.PageBounds.Height And im.Width <= e.PageBounds.Width Then

        Dim photoHeight As Int32 = im.Height
        Dim photoWidth As Int32 = im.Width

        If im.Height > im.Width Then ' princip to foto
          ' The check above keeps the photo no taller and no wider than the page, so this count upward
          ' stops at the page height, or lower where the width would pass the page's width after the
          ' margin.
          While photoHeight <> Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight + 1 ' axi
          End While ' edw
          ' pageMargin leaves a bottom margin below the top offset of 7. For a 1100-high page and an
          ' 800x600 photo: 1035 high, ratio 1.29375, width 776, left edge 425 - 388 = 37.
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If

        If im.Height = im.Width Then ' tetragono
          While photoHeight <> Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight + 1 ' axi
          End While ' edw
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If

        If im.Height < im.Width Then ' pano 90 
          im.RotateFlip(RotateFlipType.Rotate90FlipNone) ' edw
          ' RotateFlip swaps width and height, so both are read again after turning.
          photoHeight = im.Height
          photoWidth = im.Width
          ' Turned, the photo may stand taller than a landscape page, so the count goes either way.
          While photoHeight <> Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight + Math.Sign(Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) - photoHeight) ' axi
          End While ' edw
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If

      Else

        Dim photoHeight As Int32 = im.Height
        Dim photoWidth As Int32 = im.Width

        If im.Height > im.Width Then ' princip to foto
          ' The photo is taller or wider than the page here; height is brought down to the page
          ' height, or lower where the width would pass the page's width, before the margin.
          While photoHeight > Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight - 1 ' axi
          End While ' edw
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If

        If im.Height = im.Width Then ' tetragono
          While photoHeight > Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight - 1 ' axi
          End While ' edw
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If

        If im.Height < im.Width Then ' pano 90 
          im.RotateFlip(RotateFlipType.Rotate90FlipNone)
          photoHeight = im.Height
          photoWidth = im.Width
          While photoHeight > Math.Min(e.PageBounds.Height, e.PageBounds.Width * im.Height \ im.Width + pageMargin) ' forbetero
            photoHeight = photoHeight - 1 ' axi
          End While ' edw
          photoHeight -= pageMargin
          Dim ratio As Double = photoHeight / im.Height
          photoWidth = im.Width * ratio
          Dim leftEdge As Int32 = e.PageBounds.Width / 2 - photoWidth / 2
          e.Graphics.DrawImage(im, leftEdge, 7, photoWidth, photoHeight)
        End If
      End If
      im.Dispose()

      ' More pages are requested only while another queued path remains after this one, so the job
      ' ends on the last photo.
      If nextPhoto + 1 <> printQueue.Items.Count Then
        e.HasMorePages = True
      Else
        e.HasMorePages = False
      End If

      nextPhoto = nextPhoto + 1

    End If

  End Sub

  Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
    ' Checked means sorting mode, with selectingMode False.
    If CheckBox1.Checked = True Then
      selectingMode = False
      CheckBox1.Text = "Sorting Mode"
    Else
      selectingMode = True
      CheckBox1.Text = "Selecting Mode"
    End If
  End Sub

  ''' <summary>
  ''' A click on empty panel space clears every selection.
  ''' </summary>
  Public Sub FlowLayoutPanel1_Click() Handles FlowLayoutPanel1.Click
    Dim obj As Object
    For Each obj In FlowLayoutPanel1.Controls
      If obj.AccessibleName = "b" Then
        obj.AccessibleName = "a"
        obj.AccessibleDefaultActionDescription = "z"
        obj.Selected = False
      End If
    Next
  End Sub

  Private Sub FlowLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint
  End Sub

  Private Sub FlowLayoutPanel1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowLayoutPanel1.SizeChanged
  End Sub
End Class
