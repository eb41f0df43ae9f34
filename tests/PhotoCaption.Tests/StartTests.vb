''' <summary>
''' Checks the form's start-up state and its About and Help wiring. The font list must be filled on
''' load, AboutBox1 must show the product and version and close on OK, and HelpProvider1 must name a
''' .chm file that the build copies beside the program.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub LoadFillsTheFontListAndLabelsTheSaveButton()
        Using form = ShowForm()
            Assert.NotEmpty(form.FontComboBox.Items)
            Assert.Equal("Save Image", form.Create_Caption.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AboutUsShowsTheProductAndVersionAndOkClosesIt()
        Using form = ShowForm()
            form.AboutUsToolStripMenuItem.PerformClick()
            Application.DoEvents()
            ' Single fails unless exactly one About box is open.
            Dim about = Application.OpenForms.OfType(Of AboutBox1)().Single()
            Assert.Equal("Photo Caption Creator", about.LabelProductName.Text)
            Assert.Equal("Version 2.0", about.LabelVersion.Text)
            about.OKButton.PerformClick()
            ' Lets the close be processed before OpenForms is checked.
            Application.DoEvents()
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
        End Using
    End Sub

    <Fact>
    Public Sub HelpNamesTheHelpFileThatTheBuildShipsBesideTheProgram()
        Using form = ShowForm()
            ' Only the file name is compared, so the folder part of HelpNamespace is not checked
            ' here.
            Assert.Equal("Photo Caption Creator.chm", Path.GetFileName(form.HelpProvider1.HelpNamespace))
            Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Photo Caption Creator.chm")))
        End Using
    End Sub

End Class
