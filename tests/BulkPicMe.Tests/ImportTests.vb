''' <summary>
''' Checks how pictures enter the main window's list: through the file dialog, through the folder
''' dialog with and without subfolders, and by dropping files and folders onto the list. Each test
''' builds a fresh main window, writes its pictures into the instance's temporary folder, answers
''' the modal windows through Answering, and reads rows with Cells. The first five cells of a row
''' are the folder with a trailing separator, the name without extension, the extension, the height
''' and the width. Unreadable files and folders go to the errors list by full path, and both tab
''' captions count their rows.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test writes into its own empty folder.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder()
    ''' <summary>
    ''' Folder cells end with this separator, so expected texts are built as folder &amp; sep.
    ''' </summary>
    Private ReadOnly sep As String = Path.DirectorySeparatorChar

    Private Sub WriteBroken(ByVal filePath As String)
        ' Text under a picture extension gives a file that cannot be read as an image.
        File.WriteAllText(filePath, "not a picture")
    End Sub

    <Fact>
    Public Sub AddFilesListsEachPictureAndTheUnreadableOnesAsErrors()
        Dim window = MainWindow()
        ' It is 120 wide by 80 high, so the row must read 80 px before 120 px, because height
        ' comes first.
        Dim red = Picture(Path.Combine(folder, "red.png"), 120, 80, Color.Red)
        ' An inner dot checks that only the last extension is split off, giving the name two.dots
        ' and the extension .jpg.
        Dim grad = Picture(Path.Combine(folder, "two.dots.jpg"), 30, 20, Color.Green)
        Dim broken = Path.Combine(folder, "broken.gif")
        WriteBroken(broken)

        ' All three paths are typed into the Open dialog at once; the completion message gets no
        ' reply of its own and is pressed OK by default.
        Dim captions = Answering(Sub() Click(window.btn_2Add), OpenFiles(red, grad, broken))

        Assert.Equal({"Open", "Import complete"}, captions)
        Assert.Equal({folder & sep, "red", ".png", "80 px", "120 px"}, Cells(window.lstvw_ImageFiles.Items(0)).Take(5))
        Assert.Equal({folder & sep, "two.dots", ".jpg", "20 px", "30 px"}, Cells(window.lstvw_ImageFiles.Items(1)).Take(5))
        ' The unreadable file is listed whole, not split into cells.
        Assert.Equal(broken, window.lstbx_2Errors.Items(0))
        ' Two pictures and one error, and each count follows its own list.
        Assert.Equal("BulkPicMe pics (2)", window.tbpg_1BulkPicMe.Text)
        Assert.Equal("Errors (1)", window.tbpg_2Errors.Text)

        ' Cancel imports nothing, not the files chosen before.
        Assert.Equal({"Open"}, Answering(Sub() Click(window.btn_2Add), Sub(dialog) Press(dialog, "Cancel")))
        ' The two rows from the first import are still there.
        Assert.Equal(2, window.lstvw_ImageFiles.Items.Count)
    End Sub

    <Fact>
    Public Sub AddFolderTakesSubfoldersOnlyWhenTicked()
        Dim window = MainWindow()
        Picture(Path.Combine(folder, "top.bmp"), 10, 10, Color.Red)
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        Picture(Path.Combine(folder, "sub", "inner.gif"), 12, 6, Color.Red)
        ' A file without a picture extension is skipped silently and appears in neither list.
        File.WriteAllText(Path.Combine(folder, "notes.txt"), "skipped")
        ' The shell finds no item for a doubled extension: an error, not the end of the import.
        Dim twice = Picture(Path.Combine(folder, "twice.png.png"), 4, 4, Color.Red)

        ' With the box unticked, only the chosen folder's own files count, so inner.gif stays out.
        window.chk_1subfolder.Checked = False
        window.FolderBrowserDialog1.SelectedPath = folder
        Dim captions = Answering(Sub() Click(window.btn_2AddAnotherFolder), Sub(dialog) Press(dialog, "OK"))
        Assert.Equal("Import complete", captions.Last())
        Assert.Equal({"top"}, window.lstvw_ImageFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        ' Only the doubled extension is an error; notes.txt is not.
        Assert.Equal({twice}, window.lstbx_2Errors.Items.Cast(Of String)())

        ' Cancel imports nothing, not the folder chosen before.
        Answering(Sub() Click(window.btn_2AddAnotherFolder), Sub(dialog) Press(dialog, "Cancel"))
        Assert.Equal(1, window.lstvw_ImageFiles.Items.Count)

        ' A subfolder that denies access is an error, not the end of the import.
        Dim locked = Path.Combine(folder, "locked")
        Directory.CreateDirectory(locked)
        Picture(Path.Combine(locked, "hidden.png"), 4, 4, Color.Red)
        ' Mode 000 leaves the folder unreadable, so listing it while walking subfolders fails.
        Process.Start("chmod", "000 " & locked).WaitForExit()
        ' Importing the same folder again adds top a second time, so rows are not merged by path.
        window.chk_1subfolder.Checked = True
        window.FolderBrowserDialog1.SelectedPath = folder
        Assert.Equal("Import complete", Answering(Sub() Click(window.btn_2AddAnotherFolder), Sub(dialog) Press(dialog, "OK")).Last())
        Assert.Contains(locked, window.lstbx_2Errors.Items.Cast(Of String)())
        Assert.Equal({"top", "top", "inner"}, window.lstvw_ImageFiles.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        ' The subfolder's picture gets the subfolder path as its folder cell, and reads 6 px high
        ' and 12 px wide.
        Assert.Equal({Path.Combine(folder, "sub") & sep, "inner", ".gif", "6 px", "12 px"}, Cells(window.lstvw_ImageFiles.Items(2)).Take(5))
        ' Three rows, the duplicate included, so the caption counts rows rather than distinct
        ' files.
        Assert.Equal("BulkPicMe pics (3)", window.tbpg_1BulkPicMe.Text)
    End Sub

    <Fact>
    Public Sub DroppingFilesAndFoldersListsThemWithThumbnailsOfTheChosenSize()
        Dim window = MainWindow()
        ' Choosing a thumbnail view before the drop gives each imported picture a 64x64 image.
        window.cmb_1ViewType.SelectedItem = "Details with thumbnails (64x64)"
        Dim one = Picture(Path.Combine(folder, "one.png"), 40, 30, Color.Red)
        Dim two = Picture(Path.Combine(folder, "two.jpeg"), 16, 32, Color.Red)
        Dim broken = Path.Combine(folder, "broken.png")
        WriteBroken(broken)
        Dim inner = Path.Combine(folder, "inner")
        Directory.CreateDirectory(inner)
        Picture(Path.Combine(inner, "three.bmp"), 8, 8, Color.Red)

        ' A dropped folder is walked like an added one, and a drop opens no dialog before its
        ' completion message.
        Dim captions = Drop(window, one, two, broken, inner)

        Assert.Equal({"Import complete"}, captions)
        Assert.Equal({folder & sep, "one", ".png", "30 px", "40 px"}, Cells(window.lstvw_ImageFiles.Items(0)).Take(5))
        Assert.Equal({folder & sep, "two", ".jpeg", "32 px", "16 px"}, Cells(window.lstvw_ImageFiles.Items(1)).Take(5))
        Assert.Equal({inner & sep, "three", ".bmp", "8 px", "8 px"}, Cells(window.lstvw_ImageFiles.Items(2)).Take(5))
        Assert.Equal(broken, window.lstbx_2Errors.Items(0))
        ' Three thumbnails for three pictures and none for the broken file, so the third row uses
        ' index 2.
        Assert.Equal(3, window.lstvw_ImageFiles.SmallImageList.Images.Count)
        Assert.Equal(New Size(64, 64), window.lstvw_ImageFiles.SmallImageList.ImageSize)
        Assert.Equal(2, window.lstvw_ImageFiles.Items(2).ImageIndex)
    End Sub

    <Fact>
    Public Sub ViewTypeMakesThumbnailsOfItsSizeOrNone()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "a.png"), 20, 10, Color.Red))
        ' The default Details view keeps no image list at all.
        Assert.Null(window.lstvw_ImageFiles.SmallImageList)

        window.cmb_1ViewType.SelectedItem = "Details with thumbnails (96x96)"
        ' Changing the view type alone sets the new size, with no new import.
        Assert.Equal(New Size(96, 96), window.lstvw_ImageFiles.SmallImageList.ImageSize)

        window.cmb_1ViewType.SelectedItem = "Details"
        Assert.Null(window.lstvw_ImageFiles.SmallImageList)
    End Sub

    <Fact>
    Public Sub RemoveTakesTheSelectedPicturesAndSaysWhenNoneIsSelected()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "a.png"), 2, 2, Color.Red), Picture(Path.Combine(folder, "b.png"), 2, 2, Color.Red))

        ' With nothing selected, Remove only warns and keeps both rows.
        Assert.Equal({"Nothing to remove"}, Answering(Sub() Click(window.btn_2Remove)))
        Assert.Equal(2, window.lstvw_ImageFiles.Items.Count)

        window.lstvw_ImageFiles.Items(0).Selected = True
        Click(window.btn_2Remove)
        ' Only the selected first row went, leaving b.
        Assert.Equal("b", window.lstvw_ImageFiles.Items.Cast(Of ListViewItem)().Single().SubItems(1).Text)
    End Sub

End Class
