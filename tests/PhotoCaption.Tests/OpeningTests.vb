''' <summary>
''' Tests opening single photos and folders of photos. OpenFolder builds three JPEGs of different
''' sizes plus a text file, then answers the folder dialog with that folder. AssertShows checks the
''' name, number and size labels and the picture against the nth ListBox1 entry, reading that file's
''' real size from disk. The navigation tests check that ForwardBtn and BackBtn stop at the ends of
''' the list and that HomeBtn returns to the first photo. The description test uses
''' data/described.jpg, which carries a description tag.
''' </summary>
Public Class OpeningTests

    ' Three photos of different sizes, so each one is known by its size, and a file of another kind.
    Private Function OpenFolder(ByVal form As Photo_Caption) As String
        Dim folder = NewFolder()
        MakePhoto(Path.Combine(folder, "one.jpg"), 120, 80, Color.Red)
        MakePhoto(Path.Combine(folder, "two.jpg"), 140, 90, Color.Green)
        ' The upper-case extension must still be listed, while notes.txt must be left out of the
        ' list.
        MakePhoto(Path.Combine(folder, "three.JPG"), 160, 100, Color.Blue)
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "not a photo")
        Answer(folder, AddressOf form.FolderToolStripMenuItem.PerformClick)
        Return folder
    End Function

    Private Sub AssertShows(ByVal form As Photo_Caption, ByVal folder As String, ByVal number As Integer)
        ' ListBox1 holds bare file names, joined here to the folder. The number is 1-based.
        Dim file = Path.Combine(folder, form.ListBox1.Items(number - 1))
        Dim size As Size
        ' Disposing the image releases the file, which Image.FromFile keeps open while the image
        ' lives.
        Using photo = Image.FromFile(file)
            size = photo.Size
        End Using
        ' Image_Name shows the full path, not just the file name.
        Assert.Equal(file, form.Image_Name.Text)
        Assert.Equal(number.ToString(), form.ImageNumber.Text)
        Assert.Equal(size.Width.ToString(), form.Image_Width.Text)
        Assert.Equal(size.Height.ToString(), form.Image_Height.Text)
        Assert.Equal(size, form.Original_Image.Image.Size)
    End Sub

    <Fact>
    Public Sub OpenFileShowsThePhotoSetsTheFontSizeFromItsWidthAndEnablesTheCaption()
        Using form = ShowForm()
            Dim photo = MakePhoto(Path.Combine(NewFolder(), "wide.jpg"), 1200, 100, Color.Gray)
            OpenPhoto(form, photo)
            Assert.Equal(photo, form.Image_Name.Text)
            Assert.Equal("1200", form.Image_Width.Text)
            Assert.Equal("100", form.Image_Height.Text)
            Assert.Equal(New Size(1200, 100), form.Original_Image.Image.Size)
            ' Wider than 1000 and not than 2000: the later size rules overwrite the earlier ones.
            Assert.Equal("28", form.Font_Size.Text)
            ' NumericUpDown.Value is a Decimal, hence 28D. It must follow the font size chosen
            ' from the photo's width.
            Assert.Equal(28D, form.NumericUpDown5.Value)
            Assert.True(form.CaptionTXT.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub OpeningAFolderListsItsPhotosAndShowsTheFirst()
        Using form = ShowForm()
            Dim folder = OpenFolder(form)
            ' Both sides are sorted, so the test holds whatever order the form lists the files in.
            Assert.Equal({"one.jpg", "three.JPG", "two.jpg"}, form.ListBox1.Items.Cast(Of String)().OrderBy(Function(name) name))
            ' listc shows the count of photos, 3 here, with the text file not counted.
            Assert.Equal("3", form.listc.Text)
            AssertShows(form, folder, 1)
        End Using
    End Sub

    <Fact>
    Public Sub ForwardBackAndHomeStepThroughTheFolderWithinItsEnds()
        Using form = ShowForm()
            Dim folder = OpenFolder(form)
            form.ForwardBtn.PerformClick()
            AssertShows(form, folder, 2)
            ' The second of these two forwards would pass the last of the three photos, so the
            ' form must stay on photo 3.
            form.ForwardBtn.PerformClick()
            form.ForwardBtn.PerformClick()
            AssertShows(form, folder, 3)
            form.BackBtn.PerformClick()
            AssertShows(form, folder, 2)
            ' Likewise the second back would go before the first photo, so the form must stay on
            ' photo 1.
            form.BackBtn.PerformClick()
            form.BackBtn.PerformClick()
            AssertShows(form, folder, 1)
            form.ForwardBtn.PerformClick()
            ' Home must return to photo 1 from photo 2.
            form.HomeBtn.PerformClick()
            AssertShows(form, folder, 1)
        End Using
    End Sub

    <Fact>
    Public Sub ACancelledFolderDialogKeepsTheFolderAndAFolderWithNoPhotosHidesTheSteps()
        Using form = ShowForm()
            Dim folder = OpenFolder(form)
            form.ForwardBtn.PerformClick()
            ' Answering Nothing cancels the dialog, so the open folder and the position on photo 2
            ' must stay as they were.
            Answer(Nothing, AddressOf form.FolderToolStripMenuItem.PerformClick)
            AssertShows(form, folder, 2)
            form.HomeBtn.PerformClick()
            AssertShows(form, folder, 1)
            ' A new empty folder has no photos, so Home and Back must be hidden.
            Answer(NewFolder(), AddressOf form.FolderToolStripMenuItem.PerformClick)
            Assert.False(form.HomeBtn.Visible)
            Assert.False(form.BackBtn.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TheDescriptionBoxPutsThePhotosDescriptionIntoTheCaption()
        Using form = ShowForm()
            ' data/described.jpg ships with the tests and carries a description tag and an
            ' exposure bias tag.
            OpenPhoto(form, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "described.jpg"))
            ' Ticking UseImgDesc copies the photo's description tag into CaptionTXT.
            form.UseImgDesc.Checked = True
            ' The tag's string keeps its terminating zero byte, as Convert_Property_Value says.
            Assert.Equal("Harbour at dawn", form.CaptionTXT.Text.TrimEnd(ChrW(0)))
            ' A signed rational tag shows as numerator and denominator.
            Assert.Contains("Exposure Bias = -1/3", form.Exif_List.Items.Cast(Of String)())
        End Using
        ' A fresh form with a photo made here, which has no description tag, so the caption must
        ' come out empty.
        Using form = ShowForm()
            OpenPhoto(form, MakePhoto(Path.Combine(NewFolder(), "plain.jpg"), 100, 60, Color.Gray))
            form.UseImgDesc.Checked = True
            Assert.Equal("", form.CaptionTXT.Text)
        End Using
    End Sub

End Class
