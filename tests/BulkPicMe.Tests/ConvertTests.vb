Imports System.Threading

Public Class ConvertTests

    Private ReadOnly folder As String = NewFolder()
    Private ReadOnly sep As String = Path.DirectorySeparatorChar

    Private Function Start(ByVal window As Global.BulkPicMe.BulkPicMe) As List(Of String)
        ' Clicks Start and returns the messages shown during the run, in order.
        Return Answering(Sub() Click(window.btn_5Start))
    End Function

    Private Function Converted(ByVal window As Global.BulkPicMe.BulkPicMe) As String()
        ' Joins the first three columns of each converted row. For the files here that gives the
        ' full output path.
        Return window.lstvw6_Converted.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & i.SubItems(1).Text & i.SubItems(2).Text).ToArray()
    End Function

    Private Function WithPictures(ByVal ParamArray names() As String) As Global.BulkPicMe.BulkPicMe
        Dim window = MainWindow()
        Drop(window, names.Select(Function(n) Picture(Path.Combine(folder, n), 12, 8, Color.Red)).ToArray())
        Return window
    End Function

    <Fact>
    Public Sub StartConvertsEachPictureBySettingsAndListsItUnderConverted()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "red.png"), 120, 80, Color.Red), Picture(Path.Combine(folder, "green.jpg"), 60, 40, Color.Lime))
        window.txt_3HeightResize.Text = "50"
        window.txt_3WidthResize.Text = "50"
        ApplyToAll(window, window.tbpg_3Resize)
        ApplyToAll(window, window.tbpg_3Rotation)
        ApplyToAll(window, window.tbpg_3Flip)
        window.cmb3_Colour.SelectedItem = "Grayscale"
        ApplyToAll(window, window.tbpg_5Colour)
        window.cmb_3OutputType.SelectedItem = "png"
        ApplyToAll(window, window.tbpg_4OutputType)
        window.lstvw_ImageFiles.Items(1).Selected = True
        window.rbtn_3FlipV.Checked = True
        window.tabcontrol_3Options.SelectedTab = window.tbpg_3Flip
        ' Only the selected green picture gets a vertical flip on top of the settings applied to
        ' all, and then it is switched to bmp.
        Click(window.btn_3Selected)
        window.cmb_3OutputType.SelectedItem = "bmp"
        window.tabcontrol_3Options.SelectedTab = window.tbpg_4OutputType
        Click(window.btn_3Selected)

        Assert.Equal({"Complete"}, Start(window))

        Dim red = Path.Combine(folder, "red_BulkPicMe.png"), green = Path.Combine(folder, "green_BulkPicMe.bmp")
        Assert.Equal({red, green}, Converted(window))
        Assert.Equal("Converted (2)", window.tbpg6_Converted.Text)
        Assert.Equal(3, window.lstvw6_Converted.Items(0).SubItems.Count - 1)
        Using picture As Image = Image.FromFile(red)
            ' Red starts at 120 × 80. Halving both sides gives 60 × 40, and the rotation applied
            ' to all swaps them to 40 × 60. Green goes from 60 × 40 to 30 × 20, then to 20 × 30.
            Assert.Equal(New Size(40, 60), picture.Size)
            Assert.Equal(Imaging.ImageFormat.Png, picture.RawFormat)
        End Using
        Assert.Equal(Color.FromArgb(255, 29, 29, 29), PixelAt(red, 5, 5))
        Assert.Equal(Color.FromArgb(255, 76, 76, 76), PixelAt(red, 30, 45))
        Using picture As Image = Image.FromFile(green)
            Assert.Equal(New Size(20, 30), picture.Size)
            Assert.Equal(Imaging.ImageFormat.Bmp, picture.RawFormat)
        End Using
        Assert.InRange(CInt(PixelAt(green, 15, 25).R), 26, 32)
        ' Grayscale of lime keeps 0.587 of its green, 0.587 × 255 ≈ 150, so the range allows for
        ' jpg loss. The vertical flip decides which rows hold which shade.
        Assert.InRange(CInt(PixelAt(green, 15, 5).R), 148, 152)
    End Sub

    <Fact>
    Public Sub ADarkerColourIsClampedAtBlack()
        Dim window = WithPictures("a.png")
        window.cmb3_Colour.SelectedItem = "Sepia"
        window.TrackBar_Brightness.Value = 35
        ApplyToAll(window, window.tbpg_5Colour)
        Start(window)
        Dim written = Path.Combine(folder, "a_BulkPicMe.png")
        Dim red = PixelAt(written, 10, 6)
        ' Sepia at brightness 35 adds an offset of (35 − 50) / 50 = −0.3 (about −76 per channel).
        ' Blue falls below zero and is held at 0, while red and green keep small positive values.
        Assert.Equal({255, 0}, {CInt(red.A), CInt(red.B)})
        Assert.InRange(CInt(red.R), 23, 25)
        Assert.InRange(CInt(red.G), 12, 13)
        Assert.Equal(Color.FromArgb(255, 0, 0, 0), PixelAt(written, 1, 1))
    End Sub

    <Fact>
    Public Sub TakenNamesAndNewNamesAreNumberedAndANewFolderIsUsed()
        Dim window = WithPictures("a.png", "b.png")
        window.cmb3_Colour.SelectedItem = "Standard"
        ApplyToAll(window, window.tbpg_5Colour)
        Start(window)
        Start(window)
        ' A second run finds the first outputs already there, so it adds " 0001" to each name
        ' rather than replacing them.
        Assert.Equal({"a_BulkPicMe.png", "b_BulkPicMe.png", "a_BulkPicMe 0001.png", "b_BulkPicMe 0001.png"},
                     Converted(window).Select(Function(p) Path.GetFileName(p)))

        Dim output = NewFolder()
        window.chkbx_4KeepExistingFolder.Checked = False
        window.FolderBrowserDialog1.SelectedPath = output
        Answering(Sub() Click(window.btn_4Browse), Sub(dialog) Press(dialog, "OK"))
        ' Choosing a folder through the browse dialog stores the path with a trailing directory
        ' separator.
        Assert.Equal(output & sep, window.txt_4OutputFolder.Text)
        window.chkbx_4KeepExistingFilename.Checked = False
        window.txt_4OutputFilename.Text = "holiday"
        Start(window)
        ' With a new base name, every output is numbered from 0001 in the order the pictures are
        ' listed.
        Assert.Equal({"holiday 0001.png", "holiday 0002.png"}, Directory.GetFiles(output).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
        Assert.Equal(Path.Combine(output, "holiday 0002.png"), Converted(window).Last())
    End Sub

    <Fact>
    Public Sub OverwriteReplacesTheSourceAlsoUnderAnotherType()
        Dim window = WithPictures("a.png", "b.jpg")
        window.txt_3HeightResize.Text = "50"
        ApplyToAll(window, window.tbpg_3Resize)
        window.lstvw_ImageFiles.Items(1).Selected = True
        window.cmb_3OutputType.SelectedItem = "gif"
        window.tabcontrol_3Options.SelectedTab = window.tbpg_4OutputType
        Click(window.btn_3Selected)
        window.chkbx_4Overwrite.Checked = True
        ' Turning on overwrite disables the other output options, and turning it off enables them
        ' again.
        Assert.False(window.grpbx_4OutputOptions.Enabled)

        Start(window)

        ' Overwriting writes each result over its source. Where the type changes, the source is
        ' replaced by a file with the new extension, so b.jpg is gone and only b.gif is left.
        ' Halving the height of a 12 × 8 picture gives 12 × 4.
        Assert.Equal({"a.png", "b.gif"}, Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
        Using picture As Image = Image.FromFile(Path.Combine(folder, "a.png"))
            Assert.Equal(New Size(12, 4), picture.Size)
        End Using
        Assert.Equal(Imaging.ImageFormat.Gif, Image.FromFile(Path.Combine(folder, "b.gif")).RawFormat)
        window.chkbx_4Overwrite.Checked = False
        Assert.True(window.grpbx_4OutputOptions.Enabled)
    End Sub

    <Fact>
    Public Sub TypesWithoutAnEncoderAreWrittenAsPng()
        Dim window = WithPictures("a.png")
        window.cmb_3OutputType.SelectedItem = "ico"
        window.TrackBar_CustomQuality.Value = 40
        ApplyToAll(window, window.tbpg_4OutputType)
        Start(window)
        Dim written = File.ReadAllBytes(Path.Combine(folder, "a_BulkPicMe.ico"))
        ' The file named .ico begins with the PNG signature bytes, so it holds PNG data.
        Assert.Equal({&H89, &H50, &H4E, &H47}, written.Take(4).Select(Function(b) CInt(b)))
    End Sub

    <Fact>
    Public Sub NothingToDoMissingFolderAndFailuresAreReported()
        Dim window = WithPictures("a.png", "b.png")
        ' With no transformation set, Start only asks for options and writes nothing.
        Assert.Equal({"Set transformation options"}, Start(window))
        Assert.Equal({"a.png", "b.png"}, Directory.GetFiles(folder).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))

        window.chkbx_4KeepExistingFolder.Checked = False
        ' Turning off the keep-folder option with no folder given stops the run before any file is
        ' touched.
        Assert.Equal({"Please specify output folder"}, Start(window))
        window.chkbx_4KeepExistingFolder.Checked = True

        window.lstvw_ImageFiles.Items(0).Selected = True
        window.tabcontrol_3Options.SelectedTab = window.tbpg_3Flip
        Click(window.btn_3Selected)
        File.Delete(Path.Combine(folder, "a.png"))
        Assert.Equal({"Complete"}, Start(window))
        ' a.png was deleted before the run and b.png has no transformation of its own, yet the run
        ' still completes. Both end in the error list, and the tab titles count its rows.
        Assert.Equal({Path.Combine(folder, "a.png"), Path.Combine(folder, "b.png")},
                     window.lstvw_6Errors.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.Equal("Errors (2)", window.tbpg6_Error.Text)
        Assert.Empty(Converted(window))

        ' Clearing the results empties the lists and takes the counts off the tab titles.
        Click(window.btn_ClearResults)
        Assert.Equal(0, window.lstvw_6Errors.Items.Count)
        Assert.Equal({"Converted", "Errors"}, {window.tbpg6_Converted.Text, window.tbpg6_Error.Text})
    End Sub

    <Fact>
    Public Sub CancelStopsAndPauseHoldsAConversion()
        Dim window = WithPictures("a.png", "b.png")
        ApplyToAll(window, window.tbpg_3Flip)
        ' BeginInvoke puts the click in the window's queue, so it runs while Start's conversion is
        ' pumping messages. Pause reports itself and the run then completes.
        window.BeginInvoke(New Action(Sub() Click(window.btn_Pause)))
        Assert.Equal({"BulkPicMe paused", "Complete"}, Start(window))
        Assert.Equal(2, Converted(window).Length)

        window.BeginInvoke(New Action(Sub() Click(window.btn_Cancel)))
        ' Answering the "Cancel?" question stops the run, so no new row is added to the two from
        ' before. The status label returns to its resting text.
        Assert.Equal({"Cancel?", "BulkPicMe conversion cancelled"}, Start(window))
        Assert.Equal(2, Converted(window).Length)
        Assert.Equal("Status", window.lbl_Status.Text)
    End Sub

    <Fact>
    Public Sub CancelStopsAnImport()
        Dim window = MainWindow()
        Dim pictures = {"a.png", "b.png"}.Select(Function(n) Picture(Path.Combine(folder, n), 4, 4, Color.Red)).ToArray()
        window.BeginInvoke(New Action(Sub() Click(window.btn_Cancel)))
        ' Cancelling while the dropped files are being read leaves the file list empty.
        Assert.Equal({"Cancel?", "Import cancelled"}, Drop(window, pictures))
        Assert.Equal(0, window.lstvw_ImageFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub CustomColourLeftByCancelConvertsUnchanged()
        Dim done As Boolean
        Dim runner As New Thread(
            Sub()
                Dim window = WithPictures("a.png")
                window.cmb3_Colour.SelectedItem = "Custom"
                ' The default instance of the colour-matrix form is cancelled. That leaves the
                ' identity matrix, so the red picture converts unchanged.
                Click(Forms.BulkPicMeColorMatrix.btn_Cancel)
                ApplyToAll(window, window.tbpg_5Colour)
                Start(window)
                done = True
            End Sub)
        runner.Start()
        ' Waits up to 30 000 ms for the run. done stays False if the thread has not finished by
        ' then.
        If Not runner.Join(30000) Then runner.Abort()
        Assert.True(done)
        Assert.Equal(Color.FromArgb(255, 255, 0, 0), PixelAt(Path.Combine(folder, "a_BulkPicMe.png"), 10, 6))
    End Sub

End Class
