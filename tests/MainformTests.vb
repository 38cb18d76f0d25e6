' Each test writes its own system.xml under the HOME that the test command hands the test host.
Public Class MainformTests
    Implements IDisposable

    ''' <summary>
    ''' Dispose deletes this whole folder recursively, so a settings file written by one test never
    ''' reaches the next.
    ''' </summary>
    Private ReadOnly settingsDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Rockstar Games", "Red Dead Redemption 2", "Settings")
    ''' <summary>
    ''' Creating the form does not load settings; the tests call Show, which runs the form's load,
    ''' only after writing any file.
    ''' </summary>
    Private ReadOnly form As New Mainform()

    Public Sub New()
        ' A machine with a comma as decimal separator: the file and the text box keep the dot.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
    End Sub

    Private Function WriteSettings(folder As String, value As String) As String
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "system.xml")
        ' The second sharpenIntensity line stays fixed at 9.000000, so a test can check that only
        ' the first value changes; vbLf endings keep text comparisons exact.
        IO.File.WriteAllText(file, "<graphics>" & vbLf & "  <sharpenIntensity value=""" & value & """ />" & vbLf & "  <sharpenIntensity value=""9.000000"" />" & vbLf & "</graphics>" & vbLf)
        Return file
    End Function

    Private Function Find(Of T As Control)(name As String) As T
        ' Find searches nested controls, and Single throws when no control or more than one
        ' control has the name, so a renamed control fails the test.
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        If Directory.Exists(settingsDir) Then
            For Each file As String In Directory.GetFiles(settingsDir, "*", SearchOption.AllDirectories)
                ' Change marks the file read-only, and the recursive delete fails on read-only
                ' files, so their attributes are reset first.
                IO.File.SetAttributes(file, FileAttributes.Normal)
            Next
            Directory.Delete(settingsDir, True)
        End If
    End Sub

    <Fact>
    Public Sub StartShowsTitleIconAndPictures()
        form.Show()
        Assert.Equal("RDR2 Tweaks", form.Text)
        Assert.Equal(Drawing.Color.White.ToArgb(), form.Icon.ToBitmap().GetPixel(8, 8).ToArgb())
        Assert.Equal(300, Find(Of PictureBox)("PictureBox1").Image.Width)
        Assert.Equal(64, Find(Of PictureBox)("PictureBox2").Image.Width)
    End Sub

    ''' <summary>
    ''' Each expected position is the value times ten, rounded (1.75 gives 17.5, then 18), except
    ''' 6.000000, which expects 50 rather than 60.
    ''' </summary>
    <Theory>
    <InlineData("1.750000", 18)>
    <InlineData("6.000000", 50)>
    Public Sub LoadReadsTheSettingsFileAndSkipsBackups(value As String, slider As Integer)
        WriteSettings(settingsDir, value)
        ' The backup copy holds a different value, so the test passes only if loading ignores
        ' files in subfolders.
        WriteSettings(Path.Combine(settingsDir, "backup"), "4.000000")
        form.Show()
        Assert.Equal(value, Find(Of TextBox)("tbSharpenIntensity").Text)
        Assert.Equal(slider, Find(Of TrackBar)("trackbarSharpenIntensity").Value)
    End Sub

    <Fact>
    Public Sub LoadWithoutFileLeavesTheFormAsItIs()
        form.Show()
        Assert.Equal("", Find(Of TextBox)("tbSharpenIntensity").Text)
        ' With no file present, the text box stays empty and the slider keeps its starting
        ' position of 2.
        Assert.Equal(2, Find(Of TrackBar)("trackbarSharpenIntensity").Value)
    End Sub

    <Fact>
    Public Sub SliderScrollWritesTheValue()
        form.Show()
        Dim slider As TrackBar = Find(Of TrackBar)("trackbarSharpenIntensity")
        slider.Value = 22
        ' Setting Value does not raise Scroll, so the protected OnScroll is invoked to mimic a
        ' drag; 22 should show 2.200000 with a dot under de-DE.
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(slider, {EventArgs.Empty})
        Assert.Equal("2.200000", Find(Of TextBox)("tbSharpenIntensity").Text)
    End Sub

    <Fact>
    Public Sub OptionsMenuSetsDefaultAndRecommended()
        form.Show()
        Dim options As ToolStripMenuItem = CType(form.MainMenuStrip.Items(0), ToolStripMenuItem)
        options.DropDownItems("DefaultToolStripMenuItem").PerformClick()
        Assert.Equal("1.000000", Find(Of TextBox)("tbSharpenIntensity").Text)
        Assert.Equal(10, Find(Of TrackBar)("trackbarSharpenIntensity").Value)
        options.DropDownItems("RecommendedToolStripMenuItem").PerformClick()
        Assert.Equal("3.800000", Find(Of TextBox)("tbSharpenIntensity").Text)
        Assert.Equal(38, Find(Of TrackBar)("trackbarSharpenIntensity").Value)
    End Sub

    <Fact>
    Public Sub ChangeWritesOnlyTheFirstValueAndSetsReadOnly()
        Dim file As String = WriteSettings(settingsDir, "1.750000")
        Dim before As String = IO.File.ReadAllText(file)
        form.Show()
        Find(Of TextBox)("tbSharpenIntensity").Text = "2.500000"
        Find(Of Button)("btnChange").PerformClick()
        ' Replace changes only the first line, the one holding 1.750000, so the expected text
        ' keeps 9.000000 on the second line.
        Assert.Equal(before.Replace("1.750000", "2.500000"), IO.File.ReadAllText(file))
        Assert.True(New FileInfo(file).IsReadOnly)
    End Sub
End Class
