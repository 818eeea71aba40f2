' Tests need a display (xvfb-run) and MONO_IOMAP=all, as the program does: see README.md.
Public Class ConverterTests

    Private Function NewMainForm() As formMain
        Dim form As New formMain
        form.Show()
        Return form
    End Function

    ' Converts Text through the form as Convert does, without its MessageBox, and reads the output.
    Private Function ConvertFile(form As formMain, toLegacy As Boolean, sourceFont As String, targetFont As String, text As String) As String
        If toLegacy Then form.UnicodeRB.PerformClick() Else form.AsciiRB.PerformClick()
        form.ListFontCB.SelectedItem = sourceFont
        If toLegacy Then form.DesiredFontCB.SelectedItem = targetFont
        Dim source = Path.Combine(Path.GetTempPath(), "LaoConverterTest.txt")
        File.WriteAllText(source, text)
        form.FilePathTb.Text = source
        form.FileOperation()
        Return File.ReadAllText(Path.Combine(Path.GetTempPath(), "LaoConverterTest_Converted.txt"))
    End Function

    <Fact>
    Public Sub LoadListsLegacyFontsAsSource()
        Using form = NewMainForm()
            Assert.True(form.AsciiRB.Checked)
            Assert.False(form.ConvertBtn.Enabled)
            Assert.Equal({"Lao Keyboard Glyphs", "Lao Keyboard Glyphs Bold"}, form.ListFontCB.Items.Cast(Of String)())
            ' The form has closed Mapping\FontType.dat, so it can be read again.
            Assert.Equal(2, New FontGroup().LoadFontGroup().Count)
        End Using
    End Sub

    <Fact>
    Public Sub UnicodeDirectionListsUnicodeSourceAndLegacyTarget()
        Using form = NewMainForm()
            form.UnicodeRB.PerformClick()
            Assert.True(form.DesiredFontCB.Visible)
            Assert.Equal({"Noto Sans Lao", "Phetsarath OT"}, form.ListFontCB.Items.Cast(Of String)())
            Assert.Equal({"Lao Keyboard Glyphs", "Lao Keyboard Glyphs Bold"}, form.DesiredFontCB.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsLegacyFileToUnicode()
        Using form = NewMainForm()
            Assert.Equal("ສະບາຍດີ", ConvertFile(form, False, "Lao Keyboard Glyphs", "", "lt[kpfu"))
            ' A direction click clears the path, so Convert stays disabled until Browse.
            form.AsciiRB.PerformClick()
            Assert.False(form.ConvertBtn.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertsUnicodeFileToLegacy()
        Using form = NewMainForm()
            Assert.Equal("lt[kpfu", ConvertFile(form, True, "Phetsarath OT", "Lao Keyboard Glyphs Bold", "ສະບາຍດີ"))
        End Using
    End Sub

    <Fact>
    Public Sub SecondConversionUsesOnlyItsOwnTable()
        Using form = NewMainForm()
            ConvertFile(form, False, "Lao Keyboard Glyphs", "", "d")
            Assert.Equal("d d", ConvertFile(form, True, "Phetsarath OT", "Lao Keyboard Glyphs", "d ກ"))
        End Using
    End Sub

    <Fact>
    Public Sub KeepsLineBreaksInBothDirections()
        Using form = NewMainForm()
            Assert.Equal("ຫກ" & vbCrLf & "ດາ", ConvertFile(form, False, "Lao Keyboard Glyphs", "", "sd" & vbCrLf & "fk"))
            Assert.Equal("sd" & vbLf & "fk", ConvertFile(form, True, "Phetsarath OT", "Lao Keyboard Glyphs", "ຫກ" & vbLf & "ດາ"))
        End Using
    End Sub

    <Fact>
    Public Sub MappingRules()
        Dim myMapper As New Mapper
        myMapper.MappingTable.Add("0041+0042", "0058")
        myMapper.MappingTable.Add("0041", "0059")
        myMapper.MappingTable.Add("0043", "0044+0045")
        ' The pair key wins over the single one, a "+" target gives several characters, and an
        ' unmapped character passes through, in both directions.
        Assert.Equal("XBDEYZ", myMapper.Mapping("ABCAZ", True))
        Assert.Equal("YBDEYZ", myMapper.Mapping("ABCAZ", False))
        ' A map file's blank line or line without ":" is skipped.
        Dim map = Path.Combine(Path.GetTempPath(), "LaoConverterTest.map")
        File.WriteAllText(map, "0041:0059" & vbLf & vbLf & "0042" & vbLf & "0043:0044+0045" & vbLf)
        myMapper.LoadMappingTable(map, False)
        Assert.Equal("YBDE", myMapper.Mapping("ABC", False))
    End Sub

    <Fact>
    Public Sub HelpAndAboutWindowsOpen()
        Using help As New FormHelp, about As New FormAbout
            help.Show()
            about.Show()
            Assert.NotNull(help.Icon)
            Assert.NotNull(about.PictureBox1.Image)
        End Using
    End Sub
End Class
