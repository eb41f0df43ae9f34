Imports System.Reflection

''' <summary>
''' Tests the form's hand-offs to the desktop and the spell-check mark on the caption box.
''' RecordOpener puts a shell script named xdg-open at the front of PATH that appends whatever it is
''' given to a file. Opened waits up to five seconds for that file, so a test can read what the form
''' passed to the opener. SpellMarkShown walks down the visible controls under the caption box's
''' top-right corner to see whether something covers the box there. Each RecordOpener call prepends
''' another folder to the process's PATH, and that PATH stays in place for the tests that run later.
''' </summary>
Public Class DesktopTests

    ' A stand-in xdg-open, first on PATH, that records what it was given.
    Private Function RecordOpener() As String
        Dim folder = NewFolder()
        Dim record = Path.Combine(folder, "opened.txt")
        ' The script appends one line of its arguments on every call. The record path is
        ' single-quoted, so a temp folder with spaces still works in the shell.
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & record & "'" & vbLf)
        ' The script must be executable before the form runs it, hence the wait for chmod to
        ' finish.
        Process.Start("chmod", "+x " & Path.Combine(folder, "xdg-open")).WaitForExit()
        ' Going first on PATH lets this script be found ahead of any real xdg-open.
        Environment.SetEnvironmentVariable("PATH", folder & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return record
    End Function

    Private Function Opened(ByVal record As String) As String
        Dim until = DateTime.Now.AddSeconds(5)
        Do Until File.Exists(record) OrElse DateTime.Now > until
            Threading.Thread.Sleep(50)
        Loop
        ' The file can exist before echo has finished writing, so a short extra wait comes before
        ' reading. If it never appears, ReadAllText throws and the test fails.
        Threading.Thread.Sleep(100)
        ' Trim drops the newline that echo adds.
        Return File.ReadAllText(record).Trim()
    End Function

    ' The mark must be what lies on top at the caption box's top-right corner, inside the window.
    Private Function SpellMarkShown(ByVal form As Photo_Caption) As Boolean
        ' Lets pending messages run so that layout and visibility are settled before the hit test.
        Application.DoEvents()
        ' The point lies 8 pixels in from the top-right corner. The spell-check module places its
        ' 16x16 mark at x from width-18 to width-2 and y from 2 to 18, so this point falls inside
        ' the mark.
        Dim corner = form.CaptionTXT.PointToScreen(New Point(form.CaptionTXT.ClientSize.Width - 8, 8))
        Dim topmost As Control = form
        Do
            ' GetChildAtPointSkip.Invisible passes over the hidden mark, so the loop reaches the
            ' caption box itself when no mark is shown.
            Dim child = topmost.GetChildAtPoint(topmost.PointToClient(corner), GetChildAtPointSkip.Invisible)
            If child Is Nothing Then Exit Do
            topmost = child
        Loop
        ' Anything other than the caption box on top at that point, which is the mark here, counts
        ' as shown.
        Return topmost IsNot form.CaptionTXT
    End Function

    <Fact>
    Public Sub EditImageWithHandsThePhotoToTheDesktopsOpener()
        Dim record = RecordOpener()
        Using form = ShowForm()
            Dim photo = MakePhoto(Path.Combine(NewFolder(), "to edit.jpg"), 100, 60, Color.Gray)
            OpenPhoto(form, photo)
            form.Open_imagebtn.PerformClick()
            ' The opener must have received the photo's full path, even though the file name
            ' contains a space.
            Assert.Equal(photo, Opened(record))
        End Using
    End Sub

    <Fact>
    Public Sub DonateOpensTheStandInPageBesideTheProgram()
        Dim record = RecordOpener()
        Using form = ShowForm()
            form.DonateToolStripMenuItem.PerformClick()
            ' The page's address is relative in the settings, so it names a file beside the program.
            Assert.Equal(Path.Combine(Application.StartupPath, "donate.html"), New Uri(Opened(record)).LocalPath)
            ' The build must also copy donate.html beside the test assembly.
            Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "donate.html")))
        End Using
    End Sub

    <Fact>
    Public Sub SpellCheckOnMarksAMisspeltWordAndOffClearsTheMark()
        Using form = ShowForm()
            form.CaptionTXT.Text = "A beautiful sunset"
            Assert.False(SpellMarkShown(form))
            form.CaptionTXT.Text = "A beautifull sunset"
            Assert.True(SpellMarkShown(form))
            ' Turning Splchk off must take the mark away. Turning it back on must mark the
            ' misspelt text already in the box, without any new edit.
            form.Splchk.Checked = False
            Assert.False(SpellMarkShown(form))
            form.Splchk.Checked = True
            Assert.True(SpellMarkShown(form))
        End Using
    End Sub

    <Fact>
    Public Sub HoveringThePictureShowsTheHandCursor()
        Using form = ShowForm()
            ' OnMouseHover is protected, so it is fetched by reflection and invoked directly
            ' instead of moving a real mouse.
            Dim hover = GetType(Control).GetMethod("OnMouseHover", BindingFlags.Instance Or BindingFlags.NonPublic)
            hover.Invoke(form.Original_Image, {EventArgs.Empty})
            Assert.Equal(Cursors.Hand, form.Cursor)
            ' Hovering the form itself must put the default cursor back.
            hover.Invoke(form, {EventArgs.Empty})
            Assert.Equal(Cursors.Default, form.Cursor)
        End Using
    End Sub

End Class
