Imports WindowsApplication1

Public Class Form1Tests

  ' Clicks a button and hands the modal box it opens to answer, once it shows.
  Friend Shared Sub ClickAndAnswer(ByVal button As Button, ByVal answer As Action(Of Form))
    ' Because Timer has a Tick event, it is a Windows Forms timer; it is started before the click
    ' because PerformClick returns only once the modal box closes, and its ticks run inside that
    ' box's message loop.
    Dim wait As New Timer With {.Interval = 200}
    AddHandler wait.Tick, Sub()
                            ' The last modal form that is open is taken as the box just shown.
                            Dim box = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                            ' Stopping first keeps the box from being answered again on a later
                            ' tick.
                            If box IsNot Nothing Then wait.Stop() : answer(box)
                          End Sub
    wait.Start()
    button.PerformClick()
  End Sub

  Private Shared Function All(ByVal parent As Control) As IEnumerable(Of Control)
    ' Flattens the control tree depth first, each control before its children, so controls nested
    ' in panels are found too.
    Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(All(c)))
  End Function

  <Fact>
  Public Sub AddListsTheChosenPhotos()
    Dim main = WindowsApplication1.My.MyProject.Forms.Form1
    main.ListBox1.Items.Clear()
    main.Show()
    Dim chosen = {Dialog2Tests.Photo("IMG_0001-one.png", 20, 20, Color.Red), Dialog2Tests.Photo("IMG_0002-two.png", 20, 20, Color.Blue)}
    ClickAndAnswer(main.Button1, Sub(box)
                                   Dim name = All(box).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                                   ' Two paths a and b become "a" "b", quoted and separated by
                                   ' spaces, the form in which the dialog's name box takes several
                                   ' files.
                                   name.Text = """" & String.Join(""" """, chosen) & """"
                                   box.AcceptButton.PerformClick()
                                 End Sub)
    Assert.Equal(chosen, main.ListBox1.Items.Cast(Of String))
  End Sub

  <Fact>
  Public Sub PrintOpensTheDialogAnewEachTime()
    Dim main = WindowsApplication1.My.MyProject.Forms.Form1
    main.ListBox1.Items.Clear()
    main.ListBox1.Items.Add(Dialog2Tests.Photo("IMG_0001-one.png", 20, 20, Color.Red))
    main.Show()
    ClickAndAnswer(main.Button2, Sub(box)
                                   CType(box, Dialog2).CheckBox1.Checked = False
                                   ' This first opening switches to Selecting Mode and selects a
                                   ' thumbnail, which is state the second opening must not
                                   ' inherit.
                                   Dialog2Tests.Raise(Dialog2Tests.Thumbs(box)(0), "OnClick", EventArgs.Empty)
                                   box.Close()
                                 End Sub)
    main.ListBox1.Items.Add(Dialog2Tests.Photo("IMG_0002-two.png", 20, 20, Color.Blue))
    Dim seen = ""
    ClickAndAnswer(main.Button2, Sub(box)
                                   Dim t = Dialog2Tests.Thumbs(box)
                                   seen = t.Length & " thumbnails, selectingMode " & CType(box, Dialog2).selectingMode & ", " & t.Count(Function(x) x.Selected) & " selected"
                                   box.Close()
                                 End Sub)
    Assert.Equal("2 thumbnails, selectingMode False, 0 selected", seen)
  End Sub
End Class
