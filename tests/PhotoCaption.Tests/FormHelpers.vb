Imports System.Drawing.Imaging
Imports System.Reflection

' The tests share one desktop and Mono's Windows Forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real form as a user does: photos made on disk, the file and folder dialogs
''' answered, and the message loop pumped until Timer1 has drawn the preview.
''' </summary>
Friend Module FormHelpers

    Function ShowForm() As Photo_Caption
        Dim form As New Photo_Caption()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "pcc-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Function MakePhoto(ByVal file As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
        Using photo As New Bitmap(width, height), g = Graphics.FromImage(photo)
            g.Clear(colour)
            photo.Save(file, ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    ''' <summary>The text of the last message box that Answer closed.</summary>
    Friend LastMessage As String

    ''' <summary>
    ''' Answers the next file or folder dialog with the path (cancels it for Nothing), or closes
    ''' the next message box, while the action that opens it runs.
    ''' </summary>
    Sub Answer(ByVal answerPath As String, ByVal opener As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.GetType().Name = "MessageBoxForm" Then
                        timer.Stop()
                        LastMessage = CStr(Field(open, "msgbox_text"))
                        open.Close()
                        Exit For
                    End If
                    If open.GetType().Name <> "DialogForm" Then Continue For
                    timer.Stop()
                    ' Mono's dialogs are forms that know their dialog; the answer goes in where a
                    ' user types or picks it, then the dialog's own OK button is pressed.
                    Dim dialog = Field(open, "owner")
                    If answerPath Is Nothing Then
                        DirectCast(Field(dialog, "cancelButton"), Button).PerformClick()
                    ElseIf TypeOf dialog Is FolderBrowserDialog Then
                        DirectCast(dialog, FolderBrowserDialog).SelectedPath = answerPath
                        DirectCast(Field(dialog, "okButton"), Button).PerformClick()
                    Else
                        DirectCast(Field(dialog, "fileNameComboBox"), ComboBox).Text = answerPath
                        DirectCast(Field(dialog, "openSaveButton"), Button).PerformClick()
                    End If
                    Exit For
                Next
            End Sub
        timer.Start()
        Try
            opener()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim type = target.GetType()
        Do While type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    Sub OpenPhoto(ByVal form As Photo_Caption, ByVal file As String)
        Answer(file, AddressOf form.Browse_Button.PerformClick)
        WaitForPreview(form)
    End Sub

    ''' <summary>Pumps messages until Timer1 has ticked and drawn the preview.</summary>
    Function WaitForPreview(ByVal form As Photo_Caption) As Bitmap
        Dim until = DateTime.Now.AddSeconds(5)
        Do While form.Timer1.Enabled AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return DirectCast(form.Original_Image.Image, Bitmap)
    End Function

    ''' <summary>Counts the near-black pixels (the default font colour) in rows top to bottom - 1.</summary>
    Function DarkPixels(ByVal picture As Bitmap, ByVal top As Integer, ByVal bottom As Integer) As Integer
        Dim count = 0
        For y = top To bottom - 1
            For x = 0 To picture.Width - 1
                Dim c = picture.GetPixel(x, y)
                If c.R < 80 AndAlso c.G < 80 AndAlso c.B < 80 Then count += 1
            Next
        Next
        Return count
    End Function

End Module
