' Writes one text line per pixel of a chosen image, giving its alpha, red, green and blue values,
' to a chosen text file. The two browse handlers fill the image and save-path boxes through file
' dialogs. The get handler checks both boxes, then walks the image row by row, updating the
' progress bar and percentage label as it goes.
Imports System.IO

Public Class form1

   Private Sub getBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles getBtn.Click
      Dim Y As Integer = 0
      Dim X As Integer = 0
      Dim imageLen As Long
      Dim clr As System.Drawing.Color
      Dim pixelText As String
      Dim d As Integer

      ' -1 means no length was read; with Resume Next, a FileLen failure on a missing path leaves
      ' it at -1 so the check below catches it.
      imageLen = -1
      On Error Resume Next
      imageLen = FileLen(imageTxt.Text)
      ' From here on, any error, such as a bitmap that fails to load or a path that cannot be
      ' opened for writing, jumps to writeFailed.
      On Error GoTo writeFailed
      If imageLen = -1 Then
         MsgBox("The image you entered does not exist")
      ElseIf saveTxt.Text = "" Then
         MsgBox("Please select a location to save the file to.")
      Else
         MsgBox("Warning: Large images may take time. This will ask you to save and say done when finished.")
         Dim image As Bitmap
         Dim width As Integer
         Dim height As Integer
         image = New Bitmap(imageTxt.Text)
         width = image.Width
         height = image.Height
         Dim number_pixels As Integer
         number_pixels = width * height
         Dim index As Integer
         Dim percentDone As Integer
         index = 0
         Dim writer As StreamWriter
         writer = New StreamWriter(saveTxt.Text)
         ' X is reset to 0 after each row, so pixels are written left to right, then top to
         ' bottom.
         Do While Y < height
            Do While X < width
               ' index counts the pixels already written, so 50 of 200 gives 25; the Double result
               ' is rounded into the Integer.
               percentDone = (index / number_pixels) * 100
               progBar.Value = percentDone
               percentTxt.Text = percentDone.ToString & "%"
                  clr = image.GetPixel(X, Y)
                  ' The steps below turn "Color [A=255, R=10, G=20, B=30]" into "A=255, R=10,
                  ' G=20, B=30" by dropping the prefix and the bracket, then into "A=,255, R=,10,
                  ' G=,20, B=,30" by putting a comma after each "=".
                  pixelText = clr.ToString
                  d = Len(pixelText)
                  d = d - 1
                  pixelText = Mid(pixelText, 8, d)
                  d = Len(pixelText) - 1
                  pixelText = Mid(pixelText, 1, d)
                  pixelText = Mid(pixelText, 1, 2) & "," & Mid(pixelText, 3, d)
                  Dim rPosition As Integer
                  rPosition = InStr(pixelText, "R=")
                  d = Len(pixelText)
                  pixelText = Mid(pixelText, 1, rPosition + 1) & "," & Mid(pixelText, rPosition + 2, d)

                  Dim gPosition As Integer
                  gPosition = InStr(pixelText, "G=")
                  d = Len(pixelText)
                  pixelText = Mid(pixelText, 1, gPosition + 1) & "," & Mid(pixelText, gPosition + 2, d)

                  Dim bPosition As Integer
                  bPosition = InStr(pixelText, "B=")
                  d = Len(pixelText)
                  pixelText = Mid(pixelText, 1, bPosition + 1) & "," & Mid(pixelText, bPosition + 2, d)

                  index = index + 1

                  X = X + 1

                  writer.WriteLine(pixelText)
                  ' Lets the form repaint the progress display and handle input during a long
                  ' loop.
                  System.Windows.Forms.Application.DoEvents()


            Loop
            X = 0
            Y = Y + 1

         Loop

         writer.Close()
         image.Dispose()
         MsgBox("Done")
      End If
      Exit Sub
writeFailed:
      MsgBox("The file could not be written: " & Err.Description)
   End Sub

   Private Sub imageBrowseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imageBrowseBtn.Click
      Dim imgFileName As String
      openFD.InitialDirectory = "C:\"
      ' Clearing the name means a cancelled dialog leaves no path in the image box, which the
      ' existence check then rejects.
      openFD.FileName = ""
      openFD.Title = "Choose an Image to Get Values From."
      openFD.Filter = "Jpeg|*.jpg|Tiff|*.TIFF|Targa|*.TGA|PNG|*.PNG|BMP|*.BMP|All files (*.*)|*.*"
      openFD.ShowDialog()
      imgFileName = openFD.FileName
      imageTxt.Text = imgFileName
   End Sub

   Private Sub saveBrowseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveBrowseBtn.Click
      Dim saveFileName As String
      Dim result As System.Windows.Forms.DialogResult
      saveFD.InitialDirectory = "C:\"
      saveFD.Title = "Save File As."
      saveFD.Filter = "Text|*.txt|All files (*.*)|*.*"

      saveFD.OverwritePrompt = True
      result = saveFD.ShowDialog()
      If (result = DialogResult.OK) Then
      Else

      End If
      ' The name is copied whatever the dialog result, because the OK branch above is empty.
      saveFileName = saveFD.FileName
      saveTxt.Text = saveFileName
   End Sub

End Class
