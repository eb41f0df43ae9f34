''' <summary>
''' Tests that the caption preview in Original_Image follows the form's settings. With Radiobottom
''' checked, the 300x200 photo grows by a band below it that holds the text. Otherwise the text is
''' drawn onto the photo and the size is kept. Each test opens a fresh sky-coloured photo through
''' OpenSkyPhoto and changes one control. WaitForPreview then pumps messages until Timer1 stops, and
''' DarkPixels counts near-black pixels in a range of rows to find where the caption landed.
''' </summary>
Public Class CaptionPreviewTests

    ''' <summary>
    ''' No channel of this colour is below 80, so DarkPixels finds nothing on the bare photo and any
    ''' dark pixel it counts belongs to the caption.
    ''' </summary>
    Private ReadOnly Sky As Color = Color.FromArgb(90, 160, 230)

    Private Function OpenSkyPhoto() As Photo_Caption
        Dim form = ShowForm()
        OpenPhoto(form, MakePhoto(Path.Combine(NewFolder(), "sky.jpg"), 300, 200, Sky))
        Return form
    End Function

    <Fact>
    Public Sub CaptionOnBottomGrowsThePictureByABandHoldingTheText()
        Using form = OpenSkyPhoto()
            form.Radiobottom.Checked = True
            form.CaptionTXT.Text = "Hello there"
            Dim picture = WaitForPreview(form)
            Assert.Equal(300, picture.Width)
            Assert.True(picture.Height > 200)
            ' Rows 200 up to the new height are the added band. The next line requires rows 0 to
            ' 199 to stay free of text, so the caption lies only in the band.
            Assert.True(DarkPixels(picture, 200, picture.Height) > 20)
            Assert.Equal(0, DarkPixels(picture, 0, 200))
        End Using
    End Sub

    <Fact>
    Public Sub CaptionOnImageKeepsThePhotosSize()
        Using form = OpenSkyPhoto()
            ' Radiobottom is left unchecked here, so the text must land inside the photo's own top
            ' 60 rows instead of in a band.
            form.CaptionTXT.Text = "Hello there"
            Dim picture = WaitForPreview(form)
            Assert.Equal(New Size(300, 200), picture.Size)
            Assert.True(DarkPixels(picture, 0, 60) > 20)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyCaptionLeavesThePhotoAsItIs()
        Using form = OpenSkyPhoto()
            form.Radiobottom.Checked = True
            form.CaptionTXT.Text = "Hello"
            WaitForPreview(form)
            ' After a bottom caption has been drawn, clearing the text must bring the picture back
            ' to 300x200 with no dark pixels, so the preview is rebuilt from the photo and not
            ' layered on the previous preview.
            form.CaptionTXT.Text = ""
            Dim picture = WaitForPreview(form)
            Assert.Equal(New Size(300, 200), picture.Size)
            Assert.Equal(0, DarkPixels(picture, 0, 200))
        End Using
    End Sub

    <Fact>
    Public Sub ANegativeTopMarginPutsTheCaptionOntoThePhoto()
        Using form = OpenSkyPhoto()
            form.Radiobottom.Checked = True
            form.CaptionTXT.Text = "Hello there"
            ' At -80 the text is pulled up by 80 rows, so no band is added and the height stays
            ' 200. The caption must then show in rows 120 to 199 of the photo itself.
            form.NumericUpDown1.Value = -80
            Dim picture = WaitForPreview(form)
            Assert.Equal(200, picture.Height)
            Assert.True(DarkPixels(picture, 120, 200) > 20)
        End Using
    End Sub

    <Fact>
    Public Sub MarginAndFontSizeChangesReachThePicture()
        Using form = OpenSkyPhoto()
            form.Radiobottom.Checked = True
            form.CaptionTXT.Text = "Hello there"
            form.NumericUpDown2.Value = 20
            Dim height = WaitForPreview(form).Height
            ' Raising NumericUpDown2 from 20 to 60 must make the picture exactly 40 rows taller,
            ' so that value adds to the band's height one for one.
            form.NumericUpDown2.Value = 60
            Assert.Equal(height + 40, WaitForPreview(form).Height)
            ' NumericUpDown5 holds the font size (OpeningTests sees it follow Font_Size). At 30
            ' the taller text must add more than 20 further rows.
            form.NumericUpDown5.Value = 30
            Assert.True(WaitForPreview(form).Height > height + 40 + 20)
        End Using
    End Sub

End Class
