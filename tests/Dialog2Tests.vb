Imports System.Drawing.Printing
Imports WindowsApplication1

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Dialog2Tests

  ' A photo file of one colour, in a folder of its own.
  Private Shared Function Photo(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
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
    Dim main = WindowsApplication1.My.MyProject.Forms.Form1
    main.ListBox1.Items.Clear()
    main.ListBox1.Items.AddRange(paths)
    Dim dlg As New Dialog2
    dlg.Show()
    Application.DoEvents()
    Return dlg
  End Function

  Friend Shared Function Thumbs(ByVal dlg As Dialog2) As UserControl1()
    Return dlg.FlowLayoutPanel1.Controls.Cast(Of UserControl1).ToArray()
  End Function

  <Fact>
  Public Sub LoadShowsEachListedPhotoInOrder()
    Dim first = Photo("IMG_0001-beach.png", 30, 20, Color.Red)
    Dim second = Photo("IMG_0002-hill.png", 20, 30, Color.Blue)
    Using dlg = Opened(first, second)
      Dim t = Thumbs(dlg)
      Assert.Equal(2, t.Length)
      Assert.Equal({"001-beach.png", "002-hill.png"}, t.Select(Function(x) x.Label1.Text))
      For i = 0 To 1
        Dim p = t(i).PictureBox1
        Dim shown = Date.Now
        While p.Image Is Nothing And Date.Now < shown.AddSeconds(10)
          Application.DoEvents()
        End While
        Assert.Equal(If(i = 0, 30, 20), p.Image.Width)
        Assert.Equal({first, second}(i), p.ImageLocation)
      Next
    End Using
  End Sub

  <Fact>
  Public Sub PrintPutsEachSelectedPhotoOnAPageInPanelOrder()
    Dim wide = Photo("IMG_0001-wide.png", 300, 200, Color.Red)
    Dim tall = Photo("IMG_0002-tall.png", 200, 300, Color.Blue)
    Using dlg = Opened(wide, tall)
      For Each t In Thumbs(dlg)
        t.AccessibleName = "b"
      Next
      Dim preview As New PreviewPrintController
      dlg.PrintDocument1.PrintController = preview
      ' Answers the print dialog with OK once it shows.
      Dim ok As New Timer With {.Interval = 200}
      AddHandler ok.Tick, Sub()
                            Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                            If box IsNot Nothing Then ok.Stop() : box.AcceptButton.PerformClick()
                          End Sub
      ok.Start()
      dlg.Button16.PerformClick()
      ok.Stop()

      Dim pages = preview.GetPreviewPageInfo()
      Assert.Equal(2, pages.Length)
      Dim first As Bitmap = pages(0).Image, second As Bitmap = pages(1).Image
      Assert.Equal(Color.Red.ToArgb(), first.GetPixel(first.Width \ 2, first.Height \ 2).ToArgb())
      Assert.Equal(Color.Blue.ToArgb(), second.GetPixel(second.Width \ 2, second.Height \ 2).ToArgb())
      ' Turned, the wide photo stands upright: the page's left edge stays blank.
      Assert.NotEqual(Color.Red.ToArgb(), first.GetPixel(first.Width \ 30, first.Height \ 2).ToArgb())
    End Using
  End Sub
End Class
