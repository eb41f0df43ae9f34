Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Text

Partial Public Class Photo_Caption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' End stops the process at once, so FormClosing and FormClosed are not raised and nothing
    ''' after this line runs.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
    Private Sub AboutUsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutUsToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub
    Private Sub DonateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DonateToolStripMenuItem.Click
        ' The page's address is the DonateUrl setting; a relative one names a file beside the program.
        Dim page = New Uri(New Uri(Application.StartupPath & Path.DirectorySeparatorChar), ConfigurationManager.AppSettings("DonateUrl"))
        Open_With_Desktop(page.AbsoluteUri)
    End Sub
    Private Sub Open_imagebtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Open_imagebtn.Click
        Open_With_Desktop(Current_File)
    End Sub
    ''' <summary>
    ''' Hands a file or an address to the program the desktop associates with it. Mono no longer
    ''' passes a document on to xdg-open itself, so on Unix xdg-open is started with it.
    ''' </summary>
    Private Sub Open_With_Desktop(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", ControlChars.Quote & target & ControlChars.Quote)
        Else
            Process.Start(target)
        End If
    End Sub
    Private Sub FolderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FolderToolStripMenuItem.Click
        Dim fd As FolderBrowserDialog = New FolderBrowserDialog()
        Dim extension As String
        Dim photo_name As String
        Dim photo_folder As String
        Dim size_probe As System.Drawing.Image
        Dim filePath As String
        ' A cancelled dialog leaves the list, Folder_name and the shown image as they were.
        If fd.ShowDialog() = DialogResult.OK Then
            ListBox1.Items.Clear()
            Folder_name.Text = fd.SelectedPath
            Dim fileNames As String() = Directory.GetFiles(fd.SelectedPath)
            For Each filePath In fileNames
                ' Only the last three characters are compared, and only as "jpg" or "JPG". Names
                ' ending in "Jpg" or ".jpeg" are not listed.
                extension = Microsoft.VisualBasic.Strings.Right(filePath, 3)
                If extension = "jpg" Then
                    ListBox1.Items.Add(Path.GetFileName(filePath))
                End If
                If extension = "JPG" Then
                    ListBox1.Items.Add(Path.GetFileName(filePath))
                End If
            Next
        Else
            Exit Sub
        End If
        If ListBox1.Items.Count > 0 Then 'Make sure that the ListBox1.Items.Count is more than 0 before do  the follwing steps.
            listc.Text = ListBox1.Items.Count 'Assign the ListBox1.Items.Count to the listc.
            If Folder_name.Text = Path.GetPathRoot(Folder_name.Text) Then 'if the pathroot is C:\ add nothing.
                Current_File = Folder_name.Text & ListBox1.Items(0) ' Assign the first image to the current file since it will always point to 0x.
            Else
                ' For a folder other than a drive root, a separator is added. For example
                ' "D:\Pics" and "a.jpg" give "D:\Pics\a.jpg", while "C:\" and "a.jpg" give
                ' "C:\a.jpg".
                Current_File = Path.Combine(Folder_name.Text, ListBox1.Items(0))
            End If
            ' The picture box gets a copy of the image, which needs no open stream.
            Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = System.Drawing.Image.FromStream(Image_Stream)
                Original_Image.Image = New Bitmap(source)
            End Using
            Image_Name.Text = Current_File
            ' This second Image is opened only to read the pixel size. It is disposed right after
            ' because Image.FromFile keeps the file locked until disposal.
            size_probe = System.Drawing.Image.FromFile(Current_File)
            Image_Width.Text = size_probe.Size.Width 'Get the image Width
            Image_Height.Text = size_probe.Size.Height
            size_probe.Dispose()
            CaptionTXT.Text = ""
            ImageNumber.Visible = True
            BackBtn.Visible = True
            ForwardBtn.Visible = True
            HomeBtn.Visible = True
            oflabel.Visible = True
            listc.Visible = True
            CaptionTXT.Enabled = True

            Set_Font()
            Margin_Botton.Enabled = True
            Margin_top.Enabled = True
            Margin_left.Enabled = True
            Margin_Right.Enabled = True
            BackGround_Color.Enabled = True : Font_Color.Enabled = True : Font_Button.Enabled = True : Font_Size.Enabled = True : Bold_Check.Enabled = True : Italic_Check.Enabled = True
            Strikeout_check.Enabled = True : Underline_Check.Enabled = True : Create_Caption.Enabled = True : Open_imagebtn.Enabled = True : Align_Left.Enabled = True
            Algin_Center.Enabled = True : SaveImgDesc.Enabled = True : FontComboBox.Enabled = True : UseImgDesc.Enabled = True
            NumericUpDown1.Enabled = True
            NumericUpDown2.Enabled = True
            NumericUpDown3.Enabled = True
            NumericUpDown4.Enabled = True
            NumericUpDown5.Enabled = True
            BackGround_Color.Enabled = True
            RadioTop.Enabled = True
            Radiobottom.Enabled = True
            RadioTop.Checked = True
            attachbtn.Enabled = True
            ' numID holds the zero-based list index and ImageNumber the one-based number shown.
            ' ImageNumber must always equal numID + 1.
            numID.Text = 0
            ImageNumber.Text = 1
            GetExif(Current_File)
            If UseImgDesc.Checked = True Then
                CaptionTXT.Text = Meta_Image_description.Text
            End If
        Else
            ' A folder with no photos: the steps through the list it emptied are hidden.
            ImageNumber.Visible = False : BackBtn.Visible = False : ForwardBtn.Visible = False : HomeBtn.Visible = False : oflabel.Visible = False : listc.Visible = False
        End If
        ' This runs even when no image was loaded, and then uses whatever Image_Name already
        ' holds. Example: "D:\Pics\a.jpg" gives "D:\Pics\tempa.jpg".
        photo_name = Path.GetFileName(Image_Name.Text)
        photo_folder = Path.GetDirectoryName(Image_Name.Text)
        TempSave.Text = Path.Combine(photo_folder, "temp" & photo_name)
        NumericUpDown1.UpButton()
        NumericUpDown1.DownButton()
        ' Setting Value outside Minimum..Maximum throws ArgumentOutOfRangeException, so 0 must
        ' stay inside each control's range. NumericUpDown5 is not reset here.
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 0
    End Sub

    Private Sub ForwardBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForwardBtn.Click
        Dim last_index As Long
        Dim List_Index As Long
        Dim size_probe As System.Drawing.Image
        Dim photo_name As String
        Dim photo_folder As String
        CaptionTXT.Text = ""
        ' The old description is cleared before GetExif. Otherwise an image without a description
        ' would inherit the previous one's text as its caption.
        Meta_Image_description.Text = ""
        ' This is the last valid index. For an empty list it is -1, so the test below fails and
        ' nothing loads.
        last_index = ListBox1.Items.Count - 1
        ' numID.Text is converted implicitly. Text that is not a number throws
        ' InvalidCastException.
        List_Index = numID.Text

        If List_Index < last_index Then
            List_Index = List_Index + 1

            numID.Text = CStr(List_Index)
            Current_File = Path.Combine(Folder_name.Text, ListBox1.Items(List_Index))
            ImageNumber.Text = CDbl(numID.Text) + 1

            Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = System.Drawing.Image.FromStream(Image_Stream)
                Original_Image.Image = New Bitmap(source)
            End Using
            Image_Name.Text = Current_File
            size_probe = System.Drawing.Image.FromFile(Current_File)
            Image_Width.Text = size_probe.Size.Width
            Image_Height.Text = size_probe.Size.Height
            size_probe.Dispose()
            CaptionTXT.Text = ""
            imagew.Text = Image_Width.Text
            imageh.Text = Image_Height.Text
            GetExif(Current_File)
            If UseImgDesc.Checked = True Then
                CaptionTXT.Text = Meta_Image_description.Text
            End If
        End If
        photo_name = Path.GetFileName(Image_Name.Text)
        photo_folder = Path.GetDirectoryName(Image_Name.Text)
        TempSave.Text = Path.Combine(photo_folder, "temp" & photo_name)

        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 0

    End Sub
    Private Sub BackBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackBtn.Click
        Dim List_Index As Long
        Dim size_probe As System.Drawing.Image
        Dim photo_name As String
        Dim photo_folder As String

        CaptionTXT.Text = ""
        Meta_Image_description.Text = ""
        List_Index = numID.Text
        ' The index only moves back while it is above 0, so the first image is the lower bound.
        If List_Index > 0 Then
            List_Index = List_Index - 1
            numID.Text = CStr(List_Index)
            ImageNumber.Text = CDbl(numID.Text) + 1
            Current_File = Path.Combine(Folder_name.Text, ListBox1.Items(List_Index))
            Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = System.Drawing.Image.FromStream(Image_Stream)
                Original_Image.Image = New Bitmap(source)
            End Using
            Image_Name.Text = Current_File
            size_probe = System.Drawing.Image.FromFile(Current_File)
            Image_Width.Text = size_probe.Size.Width
            Image_Height.Text = size_probe.Size.Height
            size_probe.Dispose()
            CaptionTXT.Text = ""
            imagew.Text = Image_Width.Text
            imageh.Text = Image_Height.Text
            GetExif(Current_File)
            If UseImgDesc.Checked = True Then
                CaptionTXT.Text = Meta_Image_description.Text
            End If
        End If
        photo_name = Path.GetFileName(Image_Name.Text)
        photo_folder = Path.GetDirectoryName(Image_Name.Text)
        TempSave.Text = Path.Combine(photo_folder, "temp" & photo_name)
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 0

    End Sub
    Private Sub HomeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeBtn.Click
        Dim size_probe As System.Drawing.Image
        Dim photo_name As String
        Dim photo_folder As String

        CaptionTXT.Text = ""
        numID.Text = 0
        ImageNumber.Text = CDbl(numID.Text) + 1
        ' This needs at least one listed image, because Items(0) throws on an empty list. The
        ' button only becomes visible once a folder with images has been loaded.
        Current_File = Path.Combine(Folder_name.Text, ListBox1.Items(0))
        Using Image_Stream = New FileStream(Current_File, FileMode.Open, FileAccess.Read), source = System.Drawing.Image.FromStream(Image_Stream)
            Original_Image.Image = New Bitmap(source)
        End Using
        Image_Name.Text = Current_File
        size_probe = System.Drawing.Image.FromFile(Current_File)
        Image_Width.Text = size_probe.Size.Width
        Image_Height.Text = size_probe.Size.Height
        size_probe.Dispose()
        CaptionTXT.Text = ""
        Meta_Image_description.Text = ""
        imagew.Text = Image_Width.Text
        imageh.Text = Image_Height.Text
        GetExif(Current_File)
        If UseImgDesc.Checked = True Then
            CaptionTXT.Text = Meta_Image_description.Text
        End If
        photo_name = Path.GetFileName(Image_Name.Text)
        photo_folder = Path.GetDirectoryName(Image_Name.Text)
        TempSave.Text = Path.Combine(photo_folder, "temp" & photo_name)
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        NumericUpDown3.Value = 0
        NumericUpDown4.Value = 0

    End Sub
    Private Sub Margin_top_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Margin_top.KeyPress
        Dim cancel As Boolean = False
        'Here we identify if the user has entered a dot ('.') and this is not
        'the first one to come into the TextBox.
        If CType(sender, TextBox).Text.IndexOf(".") > -1 And e.KeyChar.Equals("."c) Then
            cancel = True             'We set the flag to cancel the key pressure
        End If

        If e.KeyChar = "-" Then       'Handle wether is a minus sign ('-')
            If CType(sender, TextBox).Text.StartsWith("-") Then
                e.Handled = True      'Minus sign already exist. We don't want another one so we set
                Exit Sub              'the flag to cancel the key pressure.
            Else
                ' The minus key is swallowed and "-" is put in front of the existing text,
                ' wherever the caret is. The caret is then moved to the end.
                e.Handled = True      'If the user enter a minus sign and it's the first one we let it
                CType(sender, TextBox).Text = "-" & CType(sender, TextBox).Text       'through stand we call the function to put it until the first position
                CType(sender, TextBox).SelectionStart = CType(sender, TextBox).Text.Length
                Exit Sub
            End If
        End If

        ' Control characters pass this filter, so Backspace and Enter still reach the box.
        If (Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) And
                Not e.KeyChar.Equals("."c)) Or cancel Then
            e.Handled = True          'If it's not a number, the key pressure is cancel.
        End If
        Dim image_height As Integer
        Dim difference As Integer
        Dim top_margin As Integer
        ' Enter counts as a control character, so it is not suppressed above and reaches this
        ' check.
        If e.KeyChar = ChrW(Keys.Return) Then
            ' An empty box, or a lone "-" or ".", counts as 0.
            If Not IsNumeric(Margin_top.Text) Then
                Margin_top.Text = 0
            End If
            image_height = imageh.Text
            top_margin = Margin_top.Text
            difference = image_height + top_margin
            ' The top margin may be negative, but not below minus the image height. For example,
            ' with height 600 and margin -700 the sum is -100, so the margin is set to -600.
            If difference > 0 Then    'difference is in pixels: if positive use margin.top other wise change the margin.top
                ' Stop followed by Start restarts the countdown. A burst of changes then gives a
                ' single Tick after the last one.
                Timer1.Stop()
                Timer1.Start()
            Else
                Margin_top.Text = image_height * -1
                Timer1.Stop()
                Timer1.Start()
            End If
        End If
    End Sub

    Private Sub Margin_top_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Margin_top.Leave
        Dim image_height As Integer
        Dim difference As Integer
        Dim top_margin As Integer
        If Not IsNumeric(Margin_top.Text) Then
            Margin_top.Text = 0
        End If
        ' imageh.Text and Margin_top.Text are converted to Integer implicitly; a lone "-" or "."
        ' became 0 above.
        image_height = imageh.Text
        top_margin = Margin_top.Text
        difference = image_height + top_margin
        If difference > 0 Then  'difference is in pixels: if positive use margin.top other wise change the margin.top
            Timer1.Stop()
            Timer1.Start()
        Else
            Margin_top.Text = image_height * -1
            Timer1.Stop()
            Timer1.Start()
        End If
    End Sub
    Private Sub Margin_bottom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Margin_Botton.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        ' Unlike the left and right boxes, every keystroke here restarts Timer1, including keys
        ' that were rejected.
        Timer1.Stop()
        Timer1.Start()

    End Sub
    Private Sub Margin_bottom_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Margin_Botton.Leave
        ' An empty box is replaced by 0 so that later numeric conversions always have a value.
        If Margin_Botton.Text = "" Then
            Margin_Botton.Text = 0
        End If
        Timer1.Stop()
        Timer1.Start()
    End Sub
    Private Sub Margin_right_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Margin_Right.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If

    End Sub
    Private Sub Margin_right_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Margin_Right.Leave
        If Margin_Right.Text = "" Then
            Margin_Right.Text = 0
        End If
        Timer1.Stop()
        Timer1.Start()
    End Sub
    Private Sub Margin_left_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Margin_left.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Margin_left_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Margin_left.Leave
        If Margin_left.Text = "" Then
            Margin_left.Text = 0
        End If
        Timer1.Stop()
        Timer1.Start()
    End Sub
    Private Sub font_size_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Font_Size.KeyPress
        If Not Char.IsDigit(e.KeyChar) And Not Char.IsControl(e.KeyChar) Then
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Return) Then
            If Font_Size.Text = "" Then
                ' An empty size falls back to 8 and does not restart Timer1 on this key.
                Font_Size.Text = 8
            Else
                Timer1.Stop()
                Timer1.Start()
            End If
        End If
    End Sub
    Private Sub font_size_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Font_Size.Leave
        If Font_Size.Text = "" Then
            Font_Size.Text = 8
        Else
            Timer1.Stop()
            Timer1.Start()
        End If
    End Sub
    Private Sub BindFontCombo()
        ' OwnerDrawFixed is what makes FontComboBox raise DrawItem. ItemHeight 20 leaves room for
        ' the 12-point preview, about 16 pixels at 96 DPI.
        Me.FontComboBox.DrawMode = DrawMode.OwnerDrawFixed
        Me.FontComboBox.ItemHeight = 20
        Dim installedFontCollection As New Drawing.Text.InstalledFontCollection()
        ' Get the array of FontFamily objects.
        Dim fontFamilies As FontFamily() = installedFontCollection.Families
        For Each family As FontFamily In fontFamilies
            FontComboBox.Items.Add(family.Name)
        Next family

    End Sub
    Private Sub fontcombobox_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles FontComboBox.DrawItem
        Dim itemFont As Font = Nothing
        e.DrawBackground()
        If ((e.State And DrawItemState.Focus) = DrawItemState.Focus) Then
            e.DrawFocusRectangle()
        End If
        ' Index is -1 when there is no item to paint, for example an empty selection. The
        ' background and focus are drawn first, so the area is still cleared.
        If e.Index < 0 Then
            Exit Sub
        End If
        Dim itemBrush As Brush = Nothing
        Try
            itemBrush = New SolidBrush(e.ForeColor)
            Dim fontName As String = FontComboBox.Items(e.Index)
            Dim family As FontFamily = New FontFamily(fontName)
            ' Regular is tried first, then Bold, then Italic. A family offering none of these gets
            ' no text drawn for its entry.
            If (family.IsStyleAvailable(Drawing.FontStyle.Regular)) Then
                itemFont = New Drawing.Font(family, 12, Drawing.FontStyle.Regular)
                e.Graphics.DrawString(fontName, itemFont, itemBrush, e.Bounds)
            ElseIf (family.IsStyleAvailable(Drawing.FontStyle.Bold)) Then
                itemFont = New Drawing.Font(family, 12, Drawing.FontStyle.Bold)
                e.Graphics.DrawString(fontName, itemFont, itemBrush, e.Bounds)
            ElseIf (family.IsStyleAvailable(Drawing.FontStyle.Italic)) Then
                itemFont = New Drawing.Font(family, 12, Drawing.FontStyle.Italic)
                e.Graphics.DrawString(fontName, itemFont, itemBrush, e.Bounds)
            End If
            If itemFont IsNot Nothing Then itemFont.Dispose()
            family.Dispose()
        Finally
            If itemBrush IsNot Nothing Then
                itemBrush.Dispose()
            End If
        End Try
        ' This runs for every item painted, so opening or scrolling the list also restarts Timer1.
        Timer1.Stop()
        Timer1.Start()
    End Sub
    Private Sub FontComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontComboBox.SelectedIndexChanged

        ' Shows the chosen family in the box itself at 12 points; the font it replaces is released.
        Dim oldFont = Me.FontComboBox.Font
        Me.FontComboBox.Font = New Font(FontComboBox.Text, 12)
        oldFont.Dispose()
        Timer1.Stop()
        Timer1.Start()

    End Sub
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        ' Opens the help file named by HelpProvider1.HelpNamespace at its table of contents.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.TableOfContents)
    End Sub
    Private Sub GetExif(ByVal imagePath As String)
        Dim index As Integer
        Dim theProperty As PropertyItem
        Dim exifValue As Byte()

        Exif_List.ResetText()
        ' A photo without a description must not keep the previous photo's.
        Meta_Image_description.Text = ""
        ' The property items are read from the file itself: an image read from a stream carries
        ' none under libgdiplus.
        Dim img As Image = Image.FromFile(imagePath.Trim())
        For index = 0 To img.PropertyIdList.Length - 1 ' For each image property

            theProperty = img.GetPropertyItem(img.PropertyIdList(index))
            ' Build exif property detail string

            exifValue = theProperty.Value
            If img.PropertyIdList(index) = "20507" Then
                THUMBNAIL_ID = img.PropertyIdList(index)
            End If
            ' Add it to the list.
            Exif_List.Items.Add(Lookup_Exif_Property(Hex(img.PropertyIdList(index))) & " = " & Convert_Property_Value(exifValue, CStr(theProperty.Type)))
            ' Load the image description and show it to the user. The user can modify the content, but the modification has no effect on the Exif info inside the image.
            If Casebox.Text = "1" Then
                Meta_Image_description.Text = Lookup_Exif_Property(Hex(img.PropertyIdList(index))) & " = " & Convert_Property_Value(exifValue, CStr(theProperty.Type))
                Meta_Image_description.Text = Convert_Property_Value(exifValue, CStr(theProperty.Type))
                Casebox.Text = "0"
            End If
            If Casebox.Text = "2" Then
                Casebox.Text = "0"
            End If
            If Casebox.Text = "3" Then
                Casebox.Text = "0"
            End If
            If Casebox.Text = "4" Then
                Meta_Software.Text = Convert_Property_Value(exifValue, CStr(theProperty.Type))
                Casebox.Text = "0"
            End If
            If Casebox.Text = "6" Then
                Casebox.Text = "0"
            End If
            If Casebox.Text = "7" Then
                Meta_Software_Release.Text = Convert_Property_Value(exifValue, CStr(theProperty.Type))
                Casebox.Text = "0"
            End If
            Exif_List.Update()
        Next
        img.Dispose()
    End Sub
    ''' <summary>
    ''' propType is the numeric PropertyItem.Type passed as text. Select Case compares it to the
    ''' integer cases numerically. Unlisted types return "&lt;?&gt;".
    ''' </summary>
    Private Function Convert_Property_Value(ByRef value As Byte(), ByVal propType As String) As String  'Function Convert_Property_Value gets the value and the type of the metadata and converts it to a string value

        Dim ValueString = "<?>"
        Select Case propType
            Case 1 ' unsigned byte
                ' An empty value array makes this index throw. The same applies to every
                ' BitConverter read below when fewer bytes are present than the type needs.
                ValueString = value(0).ToString()
            Case 2 ' String
                ' The bytes are converted as they are, so any terminating zero byte stays in the
                ' string.
                ValueString = Encoding.ASCII.GetString(value)
            Case 3 ' unsigned short
                ' Only the first value is decoded. For items with a count above one, the remaining
                ' bytes are ignored.
                ValueString = BitConverter.ToUInt16(value, 0).ToString()
            Case 4 ' long
                ValueString = BitConverter.ToInt32(value, 0).ToString()
            Case 5 ' Rational number each one composed into two longs. The first is the numerator and the second is the denominator. <<
                ' A value stored as 1 and 250 displays as "1/250".
                ValueString = BitConverter.ToUInt32(value, 0).ToString() & "/" & BitConverter.ToUInt32(value, 4).ToString()
            Case 6 ' signed byte
                ValueString = value(0).ToString()
            Case 7 ' undefined
                ValueString = Encoding.ASCII.GetString(value) ' Agai considering it of string type.
            Case 8 ' signed short
                ValueString = BitConverter.ToInt16(value, 0).ToString()
            Case 9 ' signed long
                ValueString = BitConverter.ToInt32(value, 0).ToString()
            Case 10 ' two signed longs as a rational nb the first is the numerator and the 2nd is the denominator
                ValueString = BitConverter.ToInt32(value, 0).ToString() & "/" & BitConverter.ToInt32(value, 4).ToString()
            Case 11 ' Float
                ValueString = BitConverter.ToSingle(value, 0).ToString()
            Case 12 ' Double 64 bit
                ValueString = BitConverter.ToDouble(value, 0).ToString()
        End Select
        Return ValueString

    End Function 'Convert_Property_Value


End Class
