Imports System.Drawing.Imaging

''' <summary>
''' Tests the saving side of the form. OpenCaptionedPhoto opens a 300x200 green photo in the given
''' folder, puts a bottom caption on it and waits for the preview. attachbtn writes a temp copy
''' named in TempSave, so a second caption is added below the first. Create_Caption saves through a
''' file dialog that Answer fills in. SaveImgDesc and saveimdesonly switch the button to writing
''' only the photo's description tag, and the tests check how the two boxes enable and relabel each
''' other.
''' </summary>
Public Class SavingTests

    Private Function OpenCaptionedPhoto(ByVal folder As String) As Photo_Caption
        Dim form = ShowForm()
        ' No channel of this green is below 80, so dark pixels found later can only be caption
        ' text.
        OpenPhoto(form, MakePhoto(Path.Combine(folder, "field.jpg"), 300, 200, Color.FromArgb(90, 200, 90)))
        form.Radiobottom.Checked = True
        form.CaptionTXT.Text = "First caption"
        WaitForPreview(form)
        Return form
    End Function

    <Fact>
    Public Sub AddNewCaptionKeepsTheFirstCaptionWhenASecondIsDrawn()
        Using form = OpenCaptionedPhoto(NewFolder())
            Dim firstHeight = form.Original_Image.Image.Height
            ' attachbtn must write the captioned picture to the path shown in TempSave.
            form.attachbtn.PerformClick()
            Assert.True(File.Exists(form.TempSave.Text))
            form.CaptionTXT.Text = "Second caption"
            Dim picture = WaitForPreview(form)
            ' The second band goes below the first. Rows 200 up to firstHeight must still hold the
            ' first caption, and the rows below firstHeight the second.
            Assert.True(picture.Height > firstHeight)
            Assert.True(DarkPixels(picture, 200, firstHeight) > 20)
            Assert.True(DarkPixels(picture, firstHeight, picture.Height) > 20)
        End Using
    End Sub

    <Fact>
    Public Sub SaveImageWritesTheCaptionedPictureAndRemovesTheTempCopy()
        Dim folder = NewFolder()
        Using form = OpenCaptionedPhoto(folder)
            form.attachbtn.PerformClick()
            Assert.True(File.Exists(form.TempSave.Text))
            Dim saved = Path.Combine(folder, "saved.jpg")
            ' Answer types the path into the save dialog and presses its save button.
            Answer(saved, AddressOf form.Create_Caption.PerformClick)
            Using written = Image.FromFile(saved)
                ' The file is compared by its format GUID, so it must really be JPEG data.
                Assert.Equal(ImageFormat.Jpeg.Guid, written.RawFormat.Guid)
                ' The saved size must match the preview, caption band included.
                Assert.Equal(form.Original_Image.Image.Size, written.Size)
            End Using
            ' Saving must delete the temp copy.
            Assert.False(File.Exists(form.TempSave.Text))
            ' The caption as description of a saved photo that has no tags at all.
            form.SaveImgDesc.Checked = True
            Answer(Path.Combine(folder, "tagged.jpg"), AddressOf form.Create_Caption.PerformClick)
            ' The folder must then hold just the source photo and the two saved files, with
            ' nothing else left beside them.
            Assert.Equal({"field.jpg", "saved.jpg", "tagged.jpg"}, Directory.GetFiles(folder).Select(Function(name) Path.GetFileName(name)).OrderBy(Function(name) name))
        End Using
    End Sub

    <Fact>
    Public Sub TheDescriptionCheckBoxesEnableUntickAndRelabel()
        Using form = OpenCaptionedPhoto(NewFolder())
            ' saveimdesonly stays disabled until SaveImgDesc is ticked.
            Assert.False(form.saveimdesonly.Enabled)
            form.SaveImgDesc.Checked = True
            Assert.True(form.saveimdesonly.Enabled)
            form.saveimdesonly.Checked = True
            Assert.Equal("Update Image Description", form.Create_Caption.Text)
            ' Unticking SaveImgDesc must also disable and untick saveimdesonly and restore the
            ' "Save Image" label.
            form.SaveImgDesc.Checked = False
            Assert.False(form.saveimdesonly.Enabled)
            Assert.False(form.saveimdesonly.Checked)
            Assert.Equal("Save Image", form.Create_Caption.Text)
        End Using
    End Sub

    <Fact>
    Public Sub UpdateImageDescriptionSavesNoPictureAndConfirmsTheCaption()
        Dim folder = NewFolder()
        Dim photo = Path.Combine(folder, "described.jpg")
        ' The shipped photo is copied first, so its tag is not rewritten in the test data.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "described.jpg"), photo)
        Using form = ShowForm()
            OpenPhoto(form, photo)
            form.CaptionTXT.Text = "Boats in the harbour"
            form.SaveImgDesc.Checked = True
            form.saveimdesonly.Checked = True
            ' No file dialog is expected here, so Answer closes the message box that appears
            ' instead, and LastMessage keeps its text.
            Answer(Nothing, AddressOf form.Create_Caption.PerformClick)
            Assert.Equal("Meta Image Description Tag is Update with this Text: Boats in the harbour", LastMessage)
            ' Only the photo's own file may remain in the folder, since no new picture is saved.
            Assert.Equal({photo}, Directory.GetFiles(folder))
        End Using
    End Sub

End Class
