' Maps EXIF tag ids to readable names, and writes caption or software text into a photo's EXIF
' data. Lookup_Exif_Property turns a hex id into a name and leaves a one-digit code in Casebox for
' the caller to read. Imgdesbtn_Click and SaveMetaSoftware follow the same rewrite sequence. Each
' loads the file as a Bitmap, attaches a freshly built ASCII PropertyItem and saves a JPEG copy
' under a prefixed name in the same folder. Once the Bitmap is disposed, each deletes the original
' and renames the copy into its place. The first works on the path in lastsaved with the caption
' box text, the second on Current_File with Meta_Software text.
Imports System.IO
Imports System.Text
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class Photo_Caption
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes a tag id as hex text without a prefix and returns its display name. As a side effect
    ''' it sets Casebox to a code for known tags. Callers that need the code must read Casebox right
    ''' after the call, because the next known lookup overwrites it.
    ''' </summary>
    Private Function Lookup_Exif_Property(ByVal id As String) As String
        ' The case labels are upper-case hex, so "10e" must become "10E" to match "010E".
        id = id.ToUpper
        ' These steps left-pad short ids to four digits: "10E" becomes "010E" and "f" becomes
        ' "000F". Ids of four or more characters pass unchanged, so "0x10E" keeps its prefix and
        ' falls through to the default.
        If id.Length = 3 Then
            id = "0" & id
        End If
        If id.Length = 2 Then
            id = "00" & id
        End If
        If id.Length = 1 Then
            id = "000" & id
        End If
        ' This is the default for any id not listed, such as "?ABCD?", and for an empty id, which
        ' gets no padding and yields "??". In these cases Casebox is not touched and keeps the
        ' code from the previous known lookup.
        Lookup_Exif_Property = "?" & id & "?"
        ' Matching is by exact string, so the order of the cases has no effect. The GPS ids 0000
        ' to 001A are plain keys here, so any tag with one of those numbers gets the GPS name,
        ' whatever directory it came from.
        Select Case id
            Case "0000"
                Lookup_Exif_Property = "GPS Tag Version"
                ' Almost every known tag sets Casebox to "0". Only 010E, 9003, 013B, 0131, A002,
                ' 011A and 0207 set "1" to "7" respectively. Code that branches on Casebox relies
                ' on this exact pairing.
                Casebox.Text = "0"
            Case "0001"
                Lookup_Exif_Property = "Latitude Reference"
                Casebox.Text = "0"
            Case "0002"
                Lookup_Exif_Property = "Latitude"
                Casebox.Text = "0"
            Case "0003"
                Lookup_Exif_Property = "Longitude Reference"
                Casebox.Text = "0"
            Case "0004"
                Lookup_Exif_Property = "Longitude"
                Casebox.Text = "0"
            Case "0005"
                Lookup_Exif_Property = "Altitude Reference"
                Casebox.Text = "0"
            Case "0006"
                Lookup_Exif_Property = "Altitude"
                Casebox.Text = "0"
            Case "0007"
                Lookup_Exif_Property = "GPS Timestamp"
                Casebox.Text = "0"
            Case "0008"
                Lookup_Exif_Property = "GPS Satellites"
                Casebox.Text = "0"
            Case "0009"
                Lookup_Exif_Property = "GPS Receiver Status"
                Casebox.Text = "0"
            Case "000A"
                Lookup_Exif_Property = "GPS Measurement Mode"
                Casebox.Text = "0"
            Case "000B"
                Lookup_Exif_Property = "GPS DOP"
                Casebox.Text = "0"
            Case "000C"
                Lookup_Exif_Property = "Speed Unit"
                Casebox.Text = "0"
            Case "000D"
                Lookup_Exif_Property = "Speed"
                Casebox.Text = "0"
            Case "000E"
                Lookup_Exif_Property = "Direction Reference"
                Casebox.Text = "0"
            Case "000F"
                Lookup_Exif_Property = "Direction"
                Casebox.Text = "0"
            Case "0010"
                Lookup_Exif_Property = "Direction of Image Reference"
                Casebox.Text = "0"
            Case "0011"
                Lookup_Exif_Property = "Direction of Image"
                Casebox.Text = "0"
            Case "0012"
                Lookup_Exif_Property = "Map Datum"
                Casebox.Text = "0"
            Case "0013"
                Lookup_Exif_Property = "Latitude of Destination reference"
                Casebox.Text = "0"
            Case "0014"
                Lookup_Exif_Property = "Latitude of Destination"
                Casebox.Text = "0"
            Case "0015"
                Lookup_Exif_Property = "Longitude of Destination reference"
                Casebox.Text = "0"
            Case "0016"
                Lookup_Exif_Property = "Longitude of Destination"
                Casebox.Text = "0"
            Case "0017"
                Lookup_Exif_Property = "Bearing of Destination reference"
                Casebox.Text = "0"
            Case "0018"
                Lookup_Exif_Property = "Bearing of Destination"
                Casebox.Text = "0"
            Case "0019"
                Lookup_Exif_Property = "Distance of Destination reference"
                Casebox.Text = "0"
            Case "001A"
                Lookup_Exif_Property = "Distance of Destination"
                Casebox.Text = "0"
            Case "00FE"
                Lookup_Exif_Property = "New Subfile Type"
                Casebox.Text = "0"
            Case "00FF"
                Lookup_Exif_Property = "SubfileType"
                Casebox.Text = "0"
            Case "010F"
                Lookup_Exif_Property = "Manufacturer"
                Casebox.Text = "0"
            Case "0110"
                Lookup_Exif_Property = "Model"
                Casebox.Text = "0"
            Case "0100"
                Lookup_Exif_Property = "Width"
                Casebox.Text = "0"
            Case "0101"
                Lookup_Exif_Property = "Height"
                Casebox.Text = "0"
            Case "0102"
                Lookup_Exif_Property = "Bits per Sample"
                Casebox.Text = "0"
            Case "0103"
                Lookup_Exif_Property = "Compression"
                Casebox.Text = "0"
            Case "0106"
                Lookup_Exif_Property = "Pixel composition"
                Casebox.Text = "0"
            Case "010E"
                Lookup_Exif_Property = "Description"
                ' "1" marks the ImageDescription tag, the same id that Imgdesbtn_Click writes.
                Casebox.Text = "1"
            Case "0111"
                Lookup_Exif_Property = "Image Data Location"
                Casebox.Text = "0"
            Case "0112"
                Lookup_Exif_Property = "Orientation of image"
                Casebox.Text = "0"
            Case "0115"
                Lookup_Exif_Property = "Samples Per Pixel"
                Casebox.Text = "0"
            Case "0116"
                Lookup_Exif_Property = "Number of rows per strip"
                Casebox.Text = "0"
            Case "0117"
                Lookup_Exif_Property = "Bytes per compressed strip"
                Casebox.Text = "0"
            Case "011A"
                Lookup_Exif_Property = "Image resolution width"
                ' "6" is unique to this resolution tag; the matching height tag 011B gets "0".
                Casebox.Text = "6"
            Case "011B"
                Lookup_Exif_Property = "Image resolution height"
                Casebox.Text = "0"
            Case "011C"
                Lookup_Exif_Property = "Image data arrangement"
                Casebox.Text = "0"
            Case "0128"
                Lookup_Exif_Property = "Unit of X and Y resolution"
                Casebox.Text = "0"
            Case "012D"
                Lookup_Exif_Property = "Transfer function"
                Casebox.Text = "0"
            Case "0131"
                Lookup_Exif_Property = "Software used"
                ' "4" marks the Software tag, the same id that SaveMetaSoftware writes.
                Casebox.Text = "4"
            Case "0132"
                Lookup_Exif_Property = "File change date and time"
                Casebox.Text = "0"
            Case "013B"
                Lookup_Exif_Property = "Person who created the image"
                ' "3" is set only for the creator tag.
                Casebox.Text = "3"
            Case "013D"
                Lookup_Exif_Property = "Predictor"
                Casebox.Text = "0"
            Case "013E"
                Lookup_Exif_Property = "White point chromaticity"
                Casebox.Text = "0"
            Case "013F"
                Lookup_Exif_Property = "Chromaticities of primaries"
                Casebox.Text = "0"
            Case "0142"
                Lookup_Exif_Property = "Tile Width"
                Casebox.Text = "0"
            Case "0143"
                Lookup_Exif_Property = "Tile Length"
                Casebox.Text = "0"
            Case "0144"
                Lookup_Exif_Property = "Tile Offsets"
                Casebox.Text = "0"
            Case "0145"
                Lookup_Exif_Property = "Tile Byte Counts"
                Casebox.Text = "0"
            Case "014A"
                Lookup_Exif_Property = "Sub IFDs"
                Casebox.Text = "0"
            Case "015B"
                Lookup_Exif_Property = "JPEG Tables"
                Casebox.Text = "0"
            Case "0200"
                Lookup_Exif_Property = "Special Mode"
                Casebox.Text = "0"
            Case "0201"
                Lookup_Exif_Property = "Offset to JPEG SOI"
                Casebox.Text = "0"
            Case "0202"
                Lookup_Exif_Property = "Bytes of JPEG data"
                Casebox.Text = "0"
            Case "0204"
                Lookup_Exif_Property = "Digi Zoom"
                Casebox.Text = "0"
            Case "0207"
                Lookup_Exif_Property = "Software Release"
                ' "7" is set only for this tag, not for the neighbouring 0208 and 0209.
                Casebox.Text = "7"
            Case "0208"
                Lookup_Exif_Property = "Pict Info"
                Casebox.Text = "0"
            Case "0209"
                Lookup_Exif_Property = "Camera ID"
                Casebox.Text = "0"
            Case "0211"
                Lookup_Exif_Property = "Color space transformation"
                Casebox.Text = "0"
            Case "0212"
                Lookup_Exif_Property = "Subsampling ratio of Y to C"
                Casebox.Text = "0"
            Case "0213"
                Lookup_Exif_Property = "Y and C positioning"
                Casebox.Text = "0"
            Case "0214"
                Lookup_Exif_Property = "Pair of black and white reference"
                Casebox.Text = "0"
            Case "0F00"
                Lookup_Exif_Property = "DataDump"
                Casebox.Text = "0"
            Case "828D"
                Lookup_Exif_Property = "CFARepeatPatternDim"
                Casebox.Text = "0"
            Case "828E"
                Lookup_Exif_Property = "CFAPattern"
                Casebox.Text = "0"
            Case "828F"
                Lookup_Exif_Property = "Battery Level"
                Casebox.Text = "0"
            Case "8298"
                Lookup_Exif_Property = "Copyright Holder"
                Casebox.Text = "0"
            Case "829A"
                Lookup_Exif_Property = "Exposure time"
                Casebox.Text = "0"
            Case "829D"
                Lookup_Exif_Property = "F number"
                Casebox.Text = "0"
            Case "83BB"
                Lookup_Exif_Property = "IPTC/NAA"
                Casebox.Text = "0"
            Case "8773"
                Lookup_Exif_Property = "InterColorProfile"
                Casebox.Text = "0"
            Case "8822"
                Lookup_Exif_Property = "Exposure program"
                Casebox.Text = "0"
            Case "8824"
                Lookup_Exif_Property = "Spectral sensitivity"
                Casebox.Text = "0"
            Case "8825"
                Lookup_Exif_Property = "GPS Info"
                Casebox.Text = "0"
            Case "8827"
                Lookup_Exif_Property = "ISO speed rating"
                Casebox.Text = "0"
            Case "8828"
                Lookup_Exif_Property = "Optoelectric conversion factor"
                Casebox.Text = "0"
            Case "9000"
                Lookup_Exif_Property = "Exif Version"
                Casebox.Text = "0"
            Case "9003"
                Lookup_Exif_Property = "Original Date and Time"
                ' "2" marks the original date and time; the digitized date and time (9004) gets
                ' "0".
                Casebox.Text = "2"
            Case "9004"
                Lookup_Exif_Property = "Digitized Date and Time"
                Casebox.Text = "0"
            Case "9101"
                Lookup_Exif_Property = "Components Configuration"
                Casebox.Text = "0"
            Case "9102"
                Lookup_Exif_Property = "Compression Mode"
                Casebox.Text = "0"
            Case "9201"
                Lookup_Exif_Property = "Shutter Speed"
                Casebox.Text = "0"
            Case "9202"
                Lookup_Exif_Property = "Aperture"
                Casebox.Text = "0"
            Case "9203"
                Lookup_Exif_Property = "Brightness"
                Casebox.Text = "0"
            Case "9204"
                Lookup_Exif_Property = "Exposure Bias"
                Casebox.Text = "0"
            Case "9205"
                Lookup_Exif_Property = "Maximum Aperture"
                Casebox.Text = "0"
            Case "9206"
                Lookup_Exif_Property = "Subject Distance"
                Casebox.Text = "0"
            Case "9207"
                Lookup_Exif_Property = "Metering Mode"
                Casebox.Text = "0"
            Case "9208"
                Lookup_Exif_Property = "Light Source"
                Casebox.Text = "0"
            Case "9209"
                Lookup_Exif_Property = "Flash"
                Casebox.Text = "0"
            Case "920A"
                Lookup_Exif_Property = "Lens Focal Length"
                Casebox.Text = "0"
            Case "927C"
                Lookup_Exif_Property = "Manufactorer Notes"
                Casebox.Text = "0"
            Case "9286"
                Lookup_Exif_Property = "User Comments"
                Casebox.Text = "0"
            Case "9290"
                Lookup_Exif_Property = "Sub Seconds"
                Casebox.Text = "0"
            Case "9291"
                Lookup_Exif_Property = "Original Sub Seconds"
                Casebox.Text = "0"
            Case "9292"
                Lookup_Exif_Property = "Digitized Sub Seconds"
                Casebox.Text = "0"
            Case "A000"
                Lookup_Exif_Property = "FlashPix Version"
                Casebox.Text = "0"
            Case "A001"
                Lookup_Exif_Property = "Color Space Info"
                Casebox.Text = "0"
            Case "A002"
                Lookup_Exif_Property = "Width (pixels)"
                ' "5" is unique to this width tag; the matching height tag A003 gets "0".
                Casebox.Text = "5"
            Case "A003"
                Lookup_Exif_Property = "Height (pixels)"
                Casebox.Text = "0"
            Case "A004"
                Lookup_Exif_Property = "Related Audio File"
                Casebox.Text = "0"
            Case "A005"
                Lookup_Exif_Property = "Interoperability IFD Pointer"
                Casebox.Text = "0"
            Case "A20B"
                Lookup_Exif_Property = "Flash Energy"
                Casebox.Text = "0"
            Case "A20C"
                Lookup_Exif_Property = "Spatial Frequency Response"
                Casebox.Text = "0"
            Case "A20E"
                Lookup_Exif_Property = "Focal Plane X resolution"
                Casebox.Text = "0"
            Case "A20F"
                Lookup_Exif_Property = "Focal Plane Y resolution"
                Casebox.Text = "0"
            Case "A210"
                Lookup_Exif_Property = "Focal Plane resolution unit"
                Casebox.Text = "0"
            Case "A214"
                Lookup_Exif_Property = "Subject Location"
                Casebox.Text = "0"
            Case "A215"
                Lookup_Exif_Property = "Exposure Index"
                Casebox.Text = "0"
            Case "A217"
                Lookup_Exif_Property = "Sensing Method"
                Casebox.Text = "0"
            Case "A300"
                Lookup_Exif_Property = "File Source"
                Casebox.Text = "0"
            Case "A301"
                Lookup_Exif_Property = "Scene Type"
                Casebox.Text = "0"
            Case "A302"
                Lookup_Exif_Property = "CFA Pattern"
                Casebox.Text = "0"
        End Select
    End Function

    ''' <summary>
    ''' Writes the caption box text into the ImageDescription tag of the file named in lastsaved.
    ''' The rewritten file is saved in place of that file.
    ''' </summary>
    Private Sub Imgdesbtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Imgdesbtn.Click
        Dim newfullpath As String, newfile As String
        Dim Directory As String
        ' The temporary name sits in the same folder with "PCC" prepended: "photos\a.jpg" gives
        ' "photos\PCCa.jpg". A bare file name has no folder, so the copy is made in the current
        ' directory.
        Directory = Path.GetDirectoryName(lastsaved.Text)
        newfile = Path.GetFileName(lastsaved.Text)
        newfullpath = Path.Combine(Directory, "PCC" & newfile)

        ' GDI+ keeps the source file open while this Bitmap lives. That is why the result goes to
        ' a separate file, and the original is only replaced after the Using block ends.
        Using loadedImage As Bitmap = New Bitmap(lastsaved.Text)
            Using graphicsImage As Graphics = Graphics.FromImage(Original_Image.Image)
            End Using
            ' A new PropertyItem, made through its non-public constructor, since a photo may hold
            ' no item at all to reuse.
            Dim propItem As PropertyItem = CType(Activator.CreateInstance(GetType(PropertyItem), True), PropertyItem)

            ' Change the PropertyItem to ImageDescription
            propItem.Id = &H10E
            ' Type 2 is the EXIF ASCII type, whose value is a byte string ending in a zero byte.
            propItem.Type = 2 ' ASCII

            ' Write ImageDescription tag
            Dim imgdes As String
            ' The whole caption is written. An empty caption produces a one-byte value holding
            ' only the terminator.
            imgdes = CaptionTXT.Text
            ' Set the new property value and length
            Dim i As Integer
            ' Len counts the terminating zero: the caption "Hi" gives Len 3.
            propItem.Len = imgdes.Length + 1
            ' A VB array bound is the upper index, so this array holds Length + 1 bytes. The loop
            ' below fills all but the last byte, which stays zero and acts as the terminator. For
            ' "Hi" the bytes are 72, 105, 0.
            Dim b(imgdes.Length) As Byte
            propItem.Value = b
            For i = 0 To imgdes.Length - 1
                ' Asc gives the character code in the system ANSI code page, one byte per
                ' character stored.
                propItem.Value(i) = Asc(imgdes.Chars(i))
            Next
            ' Update the property and save the file
            loadedImage.SetPropertyItem(propItem)
            ' The output is always JPEG-encoded, whatever the source format was. It later takes
            ' the original's name, extension included.
            loadedImage.Save(newfullpath, ImageFormat.Jpeg)
        End Using
        ' This runs only after the Bitmap is disposed, which releases the file lock. If anything
        ' inside the Using block throws, control leaves before this line, so the original stays
        ' and at most a stray PCC copy remains.
        Kill(lastsaved.Text)
        ' The copy is renamed to the exact original path, so later reads of lastsaved.Text see the
        ' updated file.
        Rename(newfullpath, lastsaved.Text)
        ' The confirmation appears only when saveimdesonly is checked, and it quotes the text of
        ' Meta_Image_description.
        If saveimdesonly.Checked = True Then MsgBox("Meta Image Description Tag is Update with this Text: " & Meta_Image_description.Text)

    End Sub

    ''' <summary>
    ''' Writes Meta_Software text into the Software tag of Current_File. It follows the same load,
    ''' tag, save-copy, delete and rename sequence as Imgdesbtn_Click. It has no return value, and
    ''' errors propagate to the caller.
    ''' </summary>
    Private Sub SaveMetaSoftware()

        Dim newfullpath As String, newfile As String
        Dim Directory As String
        Directory = Path.GetDirectoryName(Current_File)
        newfile = Path.GetFileName(Current_File)
        ' Here the temporary copy is prefixed with "#", so "a.jpg" becomes "#a.jpg" in the same
        ' folder.
        newfullpath = Path.Combine(Directory, "#" & newfile)

        ' The Bitmap locks Current_File until this block ends, so the save must target the "#"
        ' copy.
        Using loadedImage As Bitmap = New Bitmap(Current_File)
            Using graphicsImage As Graphics = Graphics.FromImage(loadedImage)
            End Using
            ' A new PropertyItem, made through its non-public constructor, since a photo may hold
            ' no item at all to reuse.
            Dim propItem As PropertyItem = CType(Activator.CreateInstance(GetType(PropertyItem), True), PropertyItem)

            ' Change the PropertyItem to Software
            propItem.Id = &H131
            ' Software is stored as zero-terminated ASCII, like the description tag.
            propItem.Type = 2 ' ASCII

            ' Write Software tag
            Dim software As String
            software = Meta_Software.Text
            ' Set the new property value and length
            Dim i As Integer
            ' As above, Len includes the terminator: "Editor" gives Len 7.
            propItem.Len = software.Length + 1
            ' The array holds Length + 1 bytes, and its last byte stays zero as the terminator.
            Dim b(software.Length) As Byte
            propItem.Value = b
            For i = 0 To software.Length - 1
                propItem.Value(i) = Asc(software.Chars(i))
            Next
            ' Update the property and save the file
            loadedImage.SetPropertyItem(propItem)
            ' The new Software value is saved as a JPEG copy, re-encoded regardless of the
            ' original format.
            loadedImage.Save(newfullpath, ImageFormat.Jpeg)
        End Using

        ' Deleting and renaming happen only after disposal releases the file. A failure before
        ' this point leaves Current_File as it was.
        Kill(Current_File)
        Rename(newfullpath, Current_File)

    End Sub


    Private Sub RegBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegBtn.Click
    End Sub

    Private Sub Unreg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unreg.Click

    End Sub

    ''' <summary>
    ''' The two assignments leave the box hidden after every text change. Its Text value is still
    ''' read by SaveMetaSoftware.
    ''' </summary>
    Private Sub Meta_Software_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Meta_Software.TextChanged
        Meta_Software.Visible = True
        Meta_Software.Visible = False
    End Sub

End Class
