' Loads a JPEG, previews a caption drawn over it or in a band below it, and saves the result as a
' JPEG. Browse_Button_Click sets Current_File and the size fields, then Set_Font picks a starting
' font size. Each option handler only records its value in a form control and restarts Timer1, and
' Timer1_Tick rebuilds Original_Image.Image from Current_File and those controls.
' Create_Caption_Click writes that image out, and attachbtn_Click saves it to the TempSave path
' and makes that copy the current file, so captions can be stacked on one picture.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class Photo_Caption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the caption size from the photo width. The later tests overwrite the earlier ones, so
    ''' the highest threshold passed wins: a width of 1500 passes 200, 500 and 1000 and ends at 28.
    ''' </summary>
    Private Sub Set_Font()

        If CDbl(Image_Width.Text) < 200 Then
            Font_Size.Text = "8"
        End If
        If CDbl(Image_Width.Text) > 200 Then
            Font_Size.Text = "10"
        End If
        If CDbl(Image_Width.Text) > 500 Then
            Font_Size.Text = "14"
        End If
        If CDbl(Image_Width.Text) > 1000 Then
            Font_Size.Text = "28"
        End If
        If CDbl(Image_Width.Text) > 2000 Then
            Font_Size.Text = "36"
        End If
        If CDbl(Image_Width.Text) > 3000 Then
            Font_Size.Text = "48"
        End If
        If CDbl(Image_Width.Text) > 4000 Then
            Font_Size.Text = "56"
        End If
        If CDbl(Image_Width.Text) > 5000 Then
            Font_Size.Text = "72"
        End If

        ' Setting the spinner raises its ValueChanged, which writes the size back into Font_Size
        ' and restarts Timer1.
        NumericUpDown5.Value = CInt(Font_Size.Text)
        ' These copies raise TextChanged on imagew and imageh, which Caption_Option_Changed turns
        ' into a preview restart.
        imagew.Text = Image_Width.Text
        imageh.Text = Image_Height.Text

    End Sub

    ''' <summary>
    ''' Restarting the timer on each keystroke means the costly redraw runs only once typing pauses
    ''' for the timer's interval.
    ''' </summary>
    Private Sub CaptionTXT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionTXT.TextChanged
        Timer1.Stop()
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' Draws the preview: the photo that Current_File names with the caption on it, or in a band
    ''' below it when Radiobottom is checked. Original_Image then holds the picture that Save
    ''' Image writes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so each restart yields exactly one redraw.
        Timer1.Stop()
        ' Before any photo has been opened there is nothing to draw on.
        If Current_File Is Nothing Then Exit Sub
        ' The photo is copied out of the stream, so the file is not left locked.
        Dim photo As Bitmap
        Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = Image.FromStream(Image_Stream)
            photo = New Bitmap(source)
        End Using
        ' An empty caption shows the plain photo, without a band or background box.
        If CaptionTXT.Text = "" Then
            Original_Image.Image = photo
            Exit Sub
        End If

        ' The four check boxes are combined as bit flags, so any mix of styles is possible.
        Dim style = FontStyle.Regular
        If Bold_Check.Checked = True Then style = style Or FontStyle.Bold
        If Italic_Check.Checked = True Then style = style Or FontStyle.Italic
        If Underline_Check.Checked = True Then style = style Or FontStyle.Underline
        If Strikeout_check.Checked = True Then style = style Or FontStyle.Strikeout
        Dim Caption_Font = New Font(FontComboBox.Text, CSng(Font_Size.Text), style)
        Dim format = New StringFormat()
        If Align_Left.Checked = True Then
            format.Alignment = StringAlignment.Near
        Else
            format.Alignment = StringAlignment.Center
        End If

        ' Each line of the caption wraps within the photo's width less the left and right margins,
        ' and NumericUpDown4 adds its pixels between the lines.
        Dim left As Integer = CInt(Margin_left.Text)
        ' For example, an 800 pixel photo with margins of 20 and 30 wraps text within 750 pixels,
        ' starting at x = 20.
        Dim wrap_width As Integer = photo.Width - left - CInt(Margin_Right.Text)
        Dim lines = CaptionTXT.Lines
        Dim line_heights(lines.Length - 1) As Single
        ' The spacing is counted once per gap between lines: three lines with a spacing of 5 start
        ' the total at 10.
        Dim caption_height As Single = CSng(NumericUpDown4.Value) * (lines.Length - 1)
        Using measure = Graphics.FromImage(photo)
            For i = 0 To lines.Length - 1
                ' An empty line is measured as a space, so it keeps its height.
                line_heights(i) = measure.MeasureString(If(lines(i) = "", " ", lines(i)), Caption_Font, wrap_width, format).Height
                caption_height = caption_height + line_heights(i)
            Next
        End Using

        ' On Bottom the caption starts Margin_top below the photo's bottom edge, in a band of the
        ' background colour; a negative margin moves it up onto the photo.
        Dim top As Integer = CInt(Margin_top.Text)
        Dim captioned As Bitmap
        If Radiobottom.Checked = True Then
            ' For example, a 600 pixel photo with top margin 10, caption height 90 and bottom
            ' margin 20 gives a 720 pixel bitmap; Math.Max keeps it at least as tall as the photo
            ' when the margins are negative.
            captioned = New Bitmap(photo.Width, Math.Max(photo.Height, photo.Height + top + CInt(caption_height) + CInt(Margin_Botton.Text)))
            ' From here on top is measured from the bitmap's top, so the text starts just under
            ' the photo.
            top = top + photo.Height
        Else
            ' On Top the output keeps the photo's size and the caption is painted over the
            ' picture.
            captioned = New Bitmap(photo.Width, photo.Height)
        End If
        Using g = Graphics.FromImage(captioned), back = New SolidBrush(BackGround_Color.BackColor), fore = New SolidBrush(Font_Color.BackColor)
            ' Clearing first paints the band below the photo in the background colour; the photo
            ' then covers the rest.
            g.Clear(BackGround_Color.BackColor)
            g.DrawImage(photo, 0, 0, photo.Width, photo.Height)
            ' A box of the background colour behind the text keeps it readable on the photo; it
            ' spans the wrap width and the measured caption height.
            If RadioTop.Checked = True Then g.FillRectangle(back, left, top, wrap_width, caption_height)
            Dim y As Single = top
            For i = 0 To lines.Length - 1
                ' Each line gets its own rectangle of its measured height, and y moves on by that
                ' height plus the spacing, matching how caption_height was summed.
                g.DrawString(lines(i), Caption_Font, fore, New RectangleF(left, y, wrap_width, line_heights(i)), format)
                y = y + line_heights(i) + CSng(NumericUpDown4.Value)
            Next
        End Using
        ' The loaded copy is no longer needed once it has been drawn into the captioned bitmap.
        photo.Dispose()
        Caption_Font.Dispose()
        format.Dispose()
        Original_Image.Image = captioned
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Timer1_Tick reads the margin from the text box, not the spinner, so this copy is what
        ' moves the caption.
        Margin_top.Text = NumericUpDown1.Value
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Margin_Botton.Text = NumericUpDown2.Value
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub NumericUpDown3_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown3.ValueChanged
        Margin_left.Text = NumericUpDown3.Value
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub NumericUpDown5_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown5.ValueChanged
        ' Font_Size is the value the Tick parses with CSng, so the spinner only takes effect
        ' through this copy.
        Font_Size.Text = NumericUpDown5.Value
        Timer1.Stop()
        Timer1.Start()
    End Sub

    ' The line spacing, the font style, the caption's place and the photo's size are read by the
    ' Tick itself, so a change only restarts Timer1.
    Private Sub Caption_Option_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericUpDown4.ValueChanged, Bold_Check.CheckedChanged, Italic_Check.CheckedChanged, Underline_Check.CheckedChanged, Strikeout_check.CheckedChanged, RadioTop.CheckedChanged, Radiobottom.CheckedChanged, imagew.TextChanged, imageh.TextChanged
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub Font_Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_Color.Click
        ' The chosen colour is kept in the button's BackColor, which the Tick reads for the text
        ' brush.
        ColorDialog1.ShowDialog()
        Font_Color.BackColor = ColorDialog1.Color
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub Font_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_Button.Click
        ' CInt rounds a fractional size, such as one returned by the font dialog, to a whole point
        ' size.
        Dim F_Size = CInt(Font_Size.Text)
        Dim FontDialog = New FontDialog
        FontDialog.ShowColor = True
        FontDialog.AllowScriptChange = True
        FontDialog.FontMustExist = True
        FontDialog.ShowApply = True
        ' The dialog opens with the caption's colour, so accepting it keeps that colour.
        FontDialog.Color = Font_Color.BackColor
        ' Only bold and italic shape the font the dialog starts with; underline and strikeout are
        ' taken from the dialog's result instead.
        If Bold_Check.Checked = True And Italic_Check.Checked = False Then
            FontDialog.Font = New Font(FontComboBox.Text, F_Size, FontStyle.Bold)
        End If
        If Bold_Check.Checked = False And Italic_Check.Checked = True Then
            FontDialog.Font = New Font(FontComboBox.Text, F_Size, FontStyle.Italic)
        End If
        If Bold_Check.Checked = True And Italic_Check.Checked = True Then
            FontDialog.Font = New Font(FontComboBox.Text, F_Size, FontStyle.Bold Or FontStyle.Italic)
        End If
        If Bold_Check.Checked = False And Italic_Check.Checked = False Then
            FontDialog.Font = New Font(FontComboBox.Text, F_Size, FontStyle.Regular)
        End If

        'calls the dialog box; a cancelled dialog changes nothing
        If FontDialog.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        'set the text fonts settings with the users settings
        Underline_Check.Checked = FontDialog.Font.Underline
        Strikeout_check.Checked = FontDialog.Font.Strikeout
        Bold_Check.Checked = FontDialog.Font.Bold
        Italic_Check.Checked = FontDialog.Font.Italic
        FontComboBox.Text = FontDialog.Font.Name
        ' The dialog's size is a Single and is stored as text, which is what the Tick and
        ' Font_Button_Click parse back.
        Font_Size.Text = FontDialog.Font.Size
        Font_Color.BackColor = FontDialog.Color
        ' The combo box shows the chosen face at a fixed 8 points, whatever size the caption uses.
        FontComboBox.Font = New Font(FontComboBox.Text, 8)
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub Browse_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Browse_Button.Click
        Dim PicDialog = New OpenFileDialog
        PicDialog.InitialDirectory = Application.StartupPath
        PicDialog.Filter = "jpeg files (*.jpg)|*.jpg|All files (*.Jpg)|*.JPG"
        PicDialog.FilterIndex = 2
        PicDialog.RestoreDirectory = True
        Dim photo_name As String
        Dim photo_folder As String
        ' A cancelled dialog skips all loading, but the path and spinner code after End If still
        ' runs.
        If PicDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' A cancelled dialog keeps the folder that is being stepped through.
            ImageNumber.Visible = False
            BackBtn.Visible = False
            ForwardBtn.Visible = False
            HomeBtn.Visible = False
            oflabel.Visible = False
            listc.Visible = False
            ListBox1.Items.Clear()
            'Read the contents of the file into a stream
            Current_File = PicDialog.FileName.ToString()
            ListBox1.Items.Add(Path.GetFileName(Current_File))
            'Set the picture box to a copy of the image, which needs no open stream
            Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = Bitmap.FromStream(Image_Stream)
                Original_Image.Image = New Bitmap(source)
            End Using
            Image_Name.Visible = True

            Dim size_probe As Image
            ' A second load reads the pixel size, and disposing it at once releases the file.
            size_probe = System.Drawing.Image.FromFile(Current_File)
            Image_Width.Text = size_probe.Size.Width
            Image_Height.Text = size_probe.Size.Height

            size_probe.Dispose()
            Image_Name.Text = Current_File

            ' Called with the chosen path; its output is expected in the Meta_ fields, since
            ' Meta_Image_description is read just below.
            GetExif(Current_File)

            ' Opening a photo enables the caption controls, which otherwise stay as the designer
            ' and Load left them, Radiobottom included.
            Margin_Botton.Enabled = True
            Margin_top.Enabled = True
            Margin_left.Enabled = True
            Margin_Right.Enabled = True
            BackGround_Color.Enabled = True
            Font_Color.Enabled = True
            Font_Button.Enabled = True
            Font_Size.Enabled = True
            Bold_Check.Enabled = True
            Italic_Check.Enabled = True
            Strikeout_check.Enabled = True
            Underline_Check.Enabled = True
            Create_Caption.Enabled = True
            Open_imagebtn.Enabled = True
            Align_Left.Enabled = True
            Algin_Center.Enabled = True
            SaveImgDesc.Enabled = True
            FontComboBox.Enabled = True
            UseImgDesc.Enabled = True
            NumericUpDown1.Enabled = True
            NumericUpDown2.Enabled = True
            NumericUpDown3.Enabled = True
            NumericUpDown4.Enabled = True
            NumericUpDown5.Enabled = True
            BackGround_Color.Enabled = True
            RadioTop.Enabled = True
            Radiobottom.Enabled = True
            ' Checking RadioTop restarts the preview through Caption_Option_Changed.
            RadioTop.Checked = True
            attachbtn.Enabled = True
            PicDialog.Dispose()


            CaptionTXT.Enabled = True


            ' Set_Font must run after the width fields are filled, since it reads Image_Width.
            Set_Font()
            If UseImgDesc.Checked = True Then CaptionTXT.Text = Me.Meta_Image_description.Text

        End If

        ' Built from Image_Name, so a photo in folder\a.jpg gets its temp copy at
        ' folder\tempa.jpg.
        photo_name = Path.GetFileName(Image_Name.Text)
        photo_folder = Path.GetDirectoryName(Image_Name.Text)
        TempSave.Text = Path.Combine(photo_folder, "temp" & photo_name)
        lastsaved.Text = Image_Name.Text

        ' Stepping up and back raises ValueChanged even when the value is already 0, which setting
        ' Value to 0 alone would not; this refreshes Margin_top and restarts the timer.
        NumericUpDown1.UpButton()
        NumericUpDown1.DownButton()
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 0

    End Sub

    ''' <summary>
    ''' Either saves the previewed image to a file the user picks, or, with saveimdesonly ticked,
    ''' only copies the caption into the description field.
    ''' </summary>
    Private Sub Create_Caption_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Create_Caption.Click

        If saveimdesonly.Checked = False Then

            Dim SaveDialog = New SaveFileDialog

            ' The dialog proposes the name of the last saved or opened file.
            SaveDialog.FileName = Path.GetFileName(lastsaved.Text)

            SaveDialog.Filter = "JPG files (*.Jpg)|*.JPG|All files (*.*)|*.*"

            If SaveDialog.ShowDialog() <> DialogResult.OK Then
                Return
            End If

            lastsaved.Visible = True
            ' What is saved is the preview the Tick last drew, not a fresh render.
            Original_Image.Image.Save(SaveDialog.FileName, ImageFormat.Jpeg)

            ' The saved file becomes the one the Tick reloads, so later captions are drawn on top
            ' of this one.
            Current_File = SaveDialog.FileName

            Image_Name.Text = SaveDialog.FileName

            lastsaved.Text = SaveDialog.FileName


            ' A real save makes the attached temp copy unneeded.
            If File.Exists(TempSave.Text) Then
                File.Delete(TempSave.Text)
            End If
        Else
            lastsaved.Text = Current_File
            Meta_Image_description.Text = CaptionTXT.Text
        End If

        If SaveImgDesc.Checked = True Then
            ' A WinForms Button ignores PerformClick while it is hidden, so it is shown just long
            ' enough to be clicked.
            Imgdesbtn.Visible = True
            Imgdesbtn.PerformClick()
            Imgdesbtn.Visible = False
        End If

        lastsaved.Visible = False

    End Sub

    Private Sub BackGround_Color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGround_Color.Click
        ColorDialog1.ShowDialog()
        BackGround_Color.BackColor = ColorDialog1.Color
        Timer1.Stop()
        Timer1.Start()
    End Sub

    Private Sub Photo_Caption_mousehover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        Cursor = Cursors.Default
    End Sub

    Private Sub Original_Image_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Original_Image.MouseHover
        ' The form's own hover handler sets the cursor back to Default.
        Cursor = Cursors.Hand
    End Sub

    Private Sub Splchk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Splchk.CheckedChanged
        If Splchk.Checked = True Then
            ' Spell checking follows the check box, while Load turns it on for the caption box on
            ' every start.
            i00SpellCheck.SpellCheckFormExtension.EnableSpellCheck(Me.CaptionTXT)
        Else
            i00SpellCheck.SpellCheckFormExtension.DisableSpellCheck(Me.CaptionTXT)
        End If
    End Sub

    Private Sub Photo_Caption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        BindFontCombo()
        Font_Size.Height = 20

        FontComboBox.Text = "Arial"

        Create_Caption.Text = "Save Image"
        HelpProvider1.HelpNamespace = strHelpPath
        i00SpellCheck.SpellCheckFormExtension.EnableSpellCheck(Me.CaptionTXT)

        ' The default value of the .jpg class key names the program the system associates with
        ' JPEG files.
        JpgASSocProgram.Text = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Classes\.jpg", "", Nothing)

        ' The ".jpg" part is stripped from that name before it goes on the edit button's label.
        JpgASSocProgram.Text = JpgASSocProgram.Text.Replace(".jpg", "")

        Open_imagebtn.Text = "Edit image with " & JpgASSocProgram.Text
        ' The bottom position stays off until a photo is opened, where Browse_Button_Click enables
        ' it.
        Radiobottom.Enabled = False

    End Sub

    Private Sub Align_Left_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Align_Left.CheckedChanged
        ' While the form is not yet visible, changes to the alignment button neither retouch the
        ' text box nor start a redraw.
        If Me.Visible = True Then
            If Align_Left.Checked = True Then
                CaptionTXT.TextAlign = HorizontalAlignment.Left
            Else
                CaptionTXT.TextAlign = HorizontalAlignment.Center
            End If
            Timer1.Stop()
            Timer1.Start()
        End If
    End Sub

    Private Sub UseImgDesc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UseImgDesc.CheckedChanged
        ' The open and step handlers do the same when the box is already ticked.
        If UseImgDesc.Checked = True Then CaptionTXT.Text = Meta_Image_description.Text
    End Sub

    Private Sub SaveImgDesc_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveImgDesc.CheckedChanged
        ' Saving the description alone is only offered while the caption is to become the description.
        saveimdesonly.Enabled = SaveImgDesc.Checked
        If SaveImgDesc.Checked = False Then saveimdesonly.Checked = False
    End Sub

    Private Sub saveimdesonly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveimdesonly.CheckedChanged
        If saveimdesonly.Checked = True Then
            ' The button's label shows which of the two modes Create_Caption_Click will run.
            Create_Caption.Text = "Update Image Description"
        Else
            Create_Caption.Text = "Save Image"
        End If
    End Sub

    Private Sub attachbtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles attachbtn.Click
        ' The captioned picture becomes the temp copy, and the next caption is drawn on it.
        ' Create_Caption_Click removes the copy after a real save.
        Original_Image.Image.Save(TempSave.Text, ImageFormat.Jpeg)
        ' Pointing Current_File at the temp copy makes the Tick draw the next caption over the one
        ' just attached.
        Current_File = TempSave.Text
        CaptionTXT.Text = ""
    End Sub

    Private Sub FileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileToolStripMenuItem1.Click
        ' The menu item runs exactly the same code as the Browse button.
        Browse_Button.PerformClick()
    End Sub

End Class
