Imports Get_RGB_Values_From_An_Image

Public Class form1Tests

   ' Presses a button of the form and hands each modal dialog it opens to answer, on the UI thread,
   ' closing any that is still open on a later tick so that no dialog can hang the run. Returns how
   ' many dialogs were shown.
   Private Shared Function Press(form As Form, button As String, answer As Action(Of Form)) As Integer
      Dim answered As New List(Of Form)
      ' The WinForms timer ticks only while a message loop runs, which is the modal loop of each
      ' dialog opened by the click. Disposing it after the click returns stops any ticks that are
      ' still pending.
      Using ticker As New Timer With {.Interval = 100}
         AddHandler ticker.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                       If open.Modal Then
                                          ' The first time a modal dialog is seen, it is recorded
                                          ' and handed to answer. If answer left it open, it is
                                          ' seen again on the next tick, 100 ms later, and closed.
                                          ' Exit For limits each tick to one dialog.
                                          If answered.Contains(open) Then open.Close() Else answered.Add(open) : answer(open)
                                          Exit For
                                       End If
                                    Next
                                 End Sub
         ticker.Start()
         ' PerformClick returns only when the button's handler has finished, so every dialog it
         ' opened has already been answered or closed.
         CType(form.Controls(button), Button).PerformClick()
      End Using
      ' For example, a warning followed by "Done" gives a count of 2.
      Return answered.Count
   End Function

   ' Types a path into a file dialog's file name box and presses its Open or Save button.
   Private Shared Function ChooseFile(path As String) As Action(Of Form)
      Return Sub(dialog)
                Dim all = dialog.Controls.Cast(Of Control)()
                ' The file name box is taken to be the first combo box whose style is DropDown.
                all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                all.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
             End Sub
   End Function

   ''' <summary>
   ''' Answers a dialog by closing it without pressing any of its buttons.
   ''' </summary>
   Private Shared ReadOnly CloseIt As Action(Of Form) = Sub(dialog) dialog.Close()

   Private Shared Function TempPath(name As String) As String
      ' The GUID in "N" format gives 32 hex digits, so each call returns a new path and the tests
      ' never share files. For example, name ".png" ends the file name with ".png".
      Return IO.Path.Combine(IO.Path.GetTempPath(), "rgbtest-" & Guid.NewGuid().ToString("N") & name)
   End Function

   Private Shared Function BlankImage() As String
      Dim path = TempPath(".png")
      ' A 1x1 PNG is a readable image whose pixels do not matter.
      Using image As New Bitmap(1, 1)
         image.Save(path, Imaging.ImageFormat.Png)
      End Using
      Return path
   End Function

   <Fact>
   Public Sub StartOpensForm1()
      Dim title As String = Nothing
      Dim icon As Icon = Nothing
      ' Runs when the message loop started by the entry point goes idle. It records the visible
      ' form1's title and icon and then closes it, which lets the entry point return.
      Dim closeMain As EventHandler = Sub()
                                         Dim main = Application.OpenForms.OfType(Of form1)().FirstOrDefault()
                                         If main IsNot Nothing AndAlso main.Visible Then
                                            title = main.Text : icon = main.Icon
                                            main.Close()
                                         End If
                                      End Sub
      AddHandler Application.Idle, closeMain
      Try
         ' Starts the program as if it were launched with no command-line arguments.
         GetType(form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
      Finally
         ' Removing the handler keeps it from closing forms in later tests.
         RemoveHandler Application.Idle, closeMain
      End Try
      Assert.Equal("Get rgb values from an image", title)
      Assert.NotNull(icon)
   End Sub

   <Fact>
   Public Sub WriteToFileWritesOneLineAPixelRowByRow()
      Dim imagePath = TempPath(".png"), savePath = TempPath(".txt")
      Using image As New Bitmap(3, 2)
         image.SetPixel(0, 0, Color.FromArgb(255, 10, 20, 30))
         image.SetPixel(1, 0, Color.FromArgb(255, 40, 50, 60))
         image.SetPixel(2, 0, Color.FromArgb(255, 70, 80, 90))
         image.SetPixel(0, 1, Color.FromArgb(255, 100, 110, 120))
         image.SetPixel(1, 1, Color.FromArgb(255, 130, 140, 150))
         ' The fully transparent pixel checks that alpha is written as well as RGB.
         image.SetPixel(2, 1, Color.FromArgb(0, 0, 0, 0))
         image.Save(imagePath, Imaging.ImageFormat.Png)
      End Using
      Using form As New form1
         form.Show()
         form.Controls("imageTxt").Text = imagePath
         form.Controls("saveTxt").Text = savePath
         ' The warning before the write and "Done" after it.
         Assert.Equal(2, Press(form, "getBtn", CloseIt))
         Assert.True(CType(form.Controls("progBar"), ProgressBar).Value > 0)
      End Using
      ' The lines follow the pixels row by row, left to right: (0,0), (1,0), (2,0), (0,1), (1,1),
      ' (2,1). Each line has the form "A=,a, R=,r, G=,g, B=,b".
      Assert.Equal(New String() {
         "A=,255, R=,10, G=,20, B=,30", "A=,255, R=,40, G=,50, B=,60", "A=,255, R=,70, G=,80, B=,90",
         "A=,255, R=,100, G=,110, B=,120", "A=,255, R=,130, G=,140, B=,150", "A=,0, R=,0, G=,0, B=,0"},
         IO.File.ReadAllLines(savePath))
   End Sub

   <Fact>
   Public Sub WriteToFileWarnsAndWritesNothing()
      Dim imagePath = BlankImage(), savePath = TempPath(".txt"), notImage = TempPath(".png")
      ' The file has a .png extension but text contents, so it exists and still cannot be read as
      ' an image.
      IO.File.WriteAllText(notImage, "not an image")
      Using form As New form1
         form.Show()
         ' An image that does not exist.
         form.Controls("imageTxt").Text = TempPath(".png")
         form.Controls("saveTxt").Text = savePath
         Assert.Equal(1, Press(form, "getBtn", CloseIt))
         ' No save file may be created when the image is missing.
         Assert.False(IO.File.Exists(savePath))
         ' A file that is not an image: the warning, then the error instead of "Done".
         form.Controls("imageTxt").Text = notImage
         Assert.Equal(2, Press(form, "getBtn", CloseIt))
         Assert.False(IO.File.Exists(savePath))
         ' No save location.
         form.Controls("imageTxt").Text = imagePath
         ' The image is valid here, so the empty save location alone causes the single warning.
         form.Controls("saveTxt").Text = ""
         Assert.Equal(1, Press(form, "getBtn", CloseIt))
      End Using
   End Sub

   <Fact>
   Public Sub BrowseForTheImageFillsImageLocation()
      Dim imagePath = BlankImage()
      Using form As New form1
         form.Show()
         ' The dialog's answer types the image path and presses Open. The text box should then
         ' hold exactly that path.
         Press(form, "imageBrowseBtn", ChooseFile(imagePath))
         Assert.Equal(imagePath, form.Controls("imageTxt").Text)
      End Using
   End Sub

   <Fact>
   Public Sub BrowseForTheSaveLocationFillsSaveFileTo()
      Dim savePath = TempPath(".txt")
      Using form As New form1
         form.Show()
         ' Same as the image browse, but through the save dialog and the save text box.
         Press(form, "saveBrowseBtn", ChooseFile(savePath))
         Assert.Equal(savePath, form.Controls("saveTxt").Text)
      End Using
   End Sub

End Class
