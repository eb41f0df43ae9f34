Public Class StartTests

    <Fact>
    Public Sub LoadFillsTheFontListAndLabelsTheSaveButton()
        Using form As New Photo_Caption()
            form.Show()
            Application.DoEvents()
            Assert.NotEmpty(form.FontComboBox.Items)
            Assert.Equal("Save Image", form.Create_Caption.Text)
        End Using
    End Sub

End Class
