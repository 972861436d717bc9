Imports System.Drawing.Printing
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Dialog2Tests

  ' A photo file of one colour, in a folder of its own.
  Friend Shared Function Photo(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
    ' A random folder name keeps each photo apart, so two tests can use the same file name, such
    ' as IMG_0001-one.png, without overwriting each other.
    Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    IO.Directory.CreateDirectory(folder)
    Dim path = IO.Path.Combine(folder, name)
    Using bmp As New Bitmap(width, height)
      Using g = Graphics.FromImage(bmp)
        g.Clear(colour)
      End Using
      bmp.Save(path, Imaging.ImageFormat.Png)
    End Using
    Return path
  End Function

  ' Lists the paths in Form1, as its Add button does, and opens the dialog.
  Friend Shared Function Opened(ByVal ParamArray paths() As String) As Dialog2
    ' The project's default Form1 is one instance shared by every test, so its list is cleared
    ' before use; the assembly attribute above runs tests one at a time for the same reason.
    Dim main = WindowsApplication1.My.MyProject.Forms.Form1
    main.ListBox1.Items.Clear()
    main.ListBox1.Items.AddRange(paths)
    Dim dlg As New Dialog2
    dlg.Show()
    Application.DoEvents()
    Return dlg
  End Function

  Friend Shared Function Thumbs(ByVal dlg As Dialog2) As UserControl1()
    ' The cast expects every control in the panel to be a thumbnail, and the panel's order is the
    ' order the tests compare.
    Return dlg.FlowLayoutPanel1.Controls.Cast(Of UserControl1).ToArray()
  End Function

  <Fact>
  Public Sub LoadShowsEachListedPhotoInOrder()
    Dim first = Photo("IMG_0001-beach.png", 30, 20, Color.Red)
    Dim second = Photo("IMG_0002-hill.png", 20, 30, Color.Blue)
    Using dlg = Opened(first, second)
      Dim t = Thumbs(dlg)
      Assert.Equal(2, t.Length)
      ' Each label is expected to drop the first five characters of the file name:
      ' IMG_0001-beach.png shows as 001-beach.png.
      Assert.Equal({"001-beach.png", "002-hill.png"}, t.Select(Function(x) x.Label1.Text))
      For i = 0 To 1
        Dim p = t(i).PictureBox1
        Dim shown = Date.Now
        ' The image can arrive after the dialog shows, so the loop pumps messages until it is set
        ' or ten seconds pass; a width of 30 then tells the first photo from the second.
        While p.Image Is Nothing And Date.Now < shown.AddSeconds(10)
          Application.DoEvents()
        End While
        Assert.Equal(If(i = 0, 30, 20), p.Image.Width)
        Assert.Equal({first, second}(i), p.ImageLocation)
      Next
    End Using
  End Sub

  ' Raises a control's event as a click or a drop on it does.
  Friend Shared Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
    ' Control's protected On... methods are found by reflection on Control, so a PictureBox or
    ' Label inside a thumbnail raises its own event, which UserControl1 also handles.
    GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
  End Sub

  ' Clicks Print..., answers the print dialog with OK, and returns the pages printed.
  Private Shared Function Printed(ByVal dlg As Dialog2) As Bitmap()
    Dim preview As New PreviewPrintController
    ' The preview controller keeps each page as an image instead of sending it to a printer.
    dlg.PrintDocument1.PrintController = preview
    Form1Tests.ClickAndAnswer(dlg.Button16, Sub(box) box.AcceptButton.PerformClick())
    Return preview.GetPreviewPageInfo().Select(Function(p) CType(p.Image, Bitmap)).ToArray()
  End Function

  Private Shared Function Middle(ByVal page As Bitmap) As Integer
    ' Colours are compared as ARGB integers because Color equality also compares names, so
    ' Color.Red would not equal the same colour read from a pixel.
    Return page.GetPixel(page.Width \ 2, page.Height \ 2).ToArgb()
  End Function

  <Fact>
  Public Sub PrintPutsEachSelectedPhotoOnAPageInPanelOrder()
    Dim wide = Photo("IMG_0001-wide.png", 300, 200, Color.Red)
    Dim tall = Photo("IMG_0002-tall.png", 200, 300, Color.Blue)
    Dim square = Photo("IMG_0003-square.png", 200, 200, Color.Green)
    Using dlg = Opened(wide, tall, square, Photo("IMG_0004-large.png", 2000, 2000, Color.Green))
      For Each t In Thumbs(dlg)
        ' Only AccessibleName is set, not Selected; four pages are still expected, so printing
        ' goes by that name.
        t.AccessibleName = "b"
      Next
      Dim pages = Printed(dlg)
      Assert.Equal(4, pages.Length)
      Assert.Equal(Color.Red.ToArgb(), Middle(pages(0)))
      Assert.Equal(Color.Blue.ToArgb(), Middle(pages(1)))
      ' Turned, the wide photo stands upright: the page's left edge stays blank.
      Assert.NotEqual(Color.Red.ToArgb(), pages(0).GetPixel(pages(0).Width \ 30, pages(0).Height \ 2).ToArgb())
      ' A square photo, smaller or larger than the page, takes the page's width and no more.
      For Each page In pages.Skip(2)
        ' If the page were A4 portrait, 827 by 1169 hundredths of an inch, a square as wide as the
        ' page would end at 827, above 1052 at nine tenths down, so that point stays blank.
        Assert.Equal(Color.Green.ToArgb(), page.GetPixel(page.Width \ 50, page.Height \ 3).ToArgb())
        Assert.NotEqual(Color.Green.ToArgb(), page.GetPixel(page.Width \ 50, page.Height * 9 \ 10).ToArgb())
      Next
    End Using
    ' On a landscape page, a wide photo that fits the page is turned and brought down to its height.
    Using dlg = Opened(Photo("IMG_0005-wide.png", 1000, 600, Color.Red))
      Thumbs(dlg)(0).AccessibleName = "b"
      ' PaperSize takes hundredths of an inch, so 1169 by 827 is A4 on its side.
      dlg.PrintDocument1.DefaultPageSettings.PaperSize = New PaperSize("A4, landscape", 1169, 827)
      Assert.Equal(Color.Red.ToArgb(), Middle(Printed(dlg).Single()))
    End Using
  End Sub

  <Fact>
  Public Sub ClickSelectsAndUnselectsOnlyInSelectingMode()
    Using dlg = Opened(Photo("IMG_0001-one.png", 20, 20, Color.Red))
      Dim t = Thumbs(dlg)(0)
      ' The dialog opens in Sorting Mode, so this click is expected to change nothing.
      Raise(t.PictureBox1, "OnClick", EventArgs.Empty)
      Assert.False(t.Selected)
      dlg.CheckBox1.Checked = False
      Assert.Equal("Selecting Mode", dlg.CheckBox1.Text)
      Raise(t.PictureBox1, "OnClick", EventArgs.Empty)
      Assert.Equal("b", t.AccessibleName)
      Assert.True(t.Selected)
      ' The label's click is handled as the thumbnail's own, so it toggles the selection back.
      Raise(t.Label1, "OnClick", EventArgs.Empty)
      Assert.Equal("a", t.AccessibleName)
      Assert.False(t.Selected)
      dlg.CheckBox1.Checked = True
      ' Back in Sorting Mode, the click leaves the name as it was.
      Raise(t, "OnClick", EventArgs.Empty)
      Assert.Equal("a", t.AccessibleName)
    End Using
  End Sub

  <Fact>
  Public Sub ClickOnEmptySpaceClearsEverySelection()
    Using dlg = Opened(Photo("IMG_0001-one.png", 20, 20, Color.Red), Photo("IMG_0002-two.png", 20, 20, Color.Blue))
      dlg.CheckBox1.Checked = False
      For Each t In Thumbs(dlg)
        Raise(t, "OnClick", EventArgs.Empty)
      Next
      Raise(dlg.FlowLayoutPanel1, "OnClick", EventArgs.Empty)
      Assert.All(Thumbs(dlg), Sub(t) Assert.Equal({"a", "False"}, {t.AccessibleName, t.Selected.ToString}))
    End Using
  End Sub

  <Fact>
  Public Sub DropInSortingModeMovesThumbnailAndSoThePageOrder()
    Using dlg = Opened(Photo("IMG_0001-red.png", 20, 30, Color.Red), Photo("IMG_0002-blue.png", 20, 30, Color.Blue))
      Dim t = Thumbs(dlg)
      t(0).AccessibleName = "b"
      t(1).AccessibleName = "b"
      ' DataObject stores the thumbnail under its type, which the drop handler reads back;
      ' dropping blue (index 1) on red (index 0) puts blue at index 0 and red at 1, so red prints
      ' second.
      Raise(t(0).PictureBox1, "OnDragDrop", New DragEventArgs(New DataObject(t(1)), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
      Dim pages = Printed(dlg)
      Assert.Equal({Color.Blue.ToArgb(), Color.Red.ToArgb()}, pages.Select(AddressOf Middle))
    End Using
  End Sub
End Class
