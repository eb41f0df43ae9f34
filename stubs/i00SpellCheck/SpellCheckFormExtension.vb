' Stand-in for the i00SpellCheck library: only the members the program calls. It hands the
' checking on to WeCantSpell.Hunspell with Debian's hunspell-en-us dictionary and marks
' unknown words with a red mark in the control's top-right corner, whose tooltip names them.
Imports WeCantSpell.Hunspell

''' <summary>
''' Each enabled control gets one mark label in a shared map and re-checks its whole text on every
''' change, and the word list loads on the first enable.
''' </summary>
Public Module SpellCheckFormExtension

    Private Const DictionaryPath As String = "/usr/share/hunspell/en_US.dic"
    Private Dictionary As WordList
    Private ReadOnly Checked As New Dictionary(Of Control, Label)
    Private ReadOnly Tips As New ToolTip With {.ShowAlways = True}

    Public Sub EnableSpellCheck(ByVal control As Control)
        If Checked.ContainsKey(control) Then Return
        If Dictionary Is Nothing Then Dictionary = WordList.CreateFromFiles(DictionaryPath)
        Dim spellMark As New Label With {.Text = "!", .ForeColor = Color.White, .BackColor = Color.Red,
            .Size = New Size(16, 16), .TextAlign = ContentAlignment.MiddleCenter, .Visible = False}
        control.Controls.Add(spellMark)
        Checked.Add(control, spellMark)
        AddHandler control.TextChanged, AddressOf Control_TextChanged
        Mark(control)
    End Sub

    Public Sub DisableSpellCheck(ByVal control As Control)
        If Not Checked.ContainsKey(control) Then Return
        RemoveHandler control.TextChanged, AddressOf Control_TextChanged
        Checked(control).Dispose()
        Checked.Remove(control)
    End Sub

    Private Sub Control_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Mark(DirectCast(sender, Control))
    End Sub

    Private Sub Mark(ByVal control As Control)
        Dim unknown As New List(Of String)
        For Each word As Match In Regex.Matches(control.Text, "[\p{L}']+")
            Dim text = word.Value.Trim("'"c)
            If text <> "" AndAlso Not Dictionary.Check(text) AndAlso Not unknown.Contains(text) Then unknown.Add(text)
        Next
        Dim spellMark = Checked(control)
        spellMark.Location = New Point(control.ClientSize.Width - spellMark.Width - 2, 2)
        Tips.SetToolTip(spellMark, "Not in the dictionary: " & String.Join(", ", unknown))
        spellMark.Visible = unknown.Count > 0
    End Sub

End Module
