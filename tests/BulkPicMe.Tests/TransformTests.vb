''' <summary>
''' Checks the transformation options: each options tab writes its settings into its own column of
''' the picture rows, through Apply to all, Apply to selected and the two clear buttons.
''' WithPictures drops count plain 10 by 10 pictures on a fresh main window. Settings reads the six
''' cells after the import cells, in the order height, width, rotation, flip, colour and output.
''' Other tests cover the input checks that run before any write, the number boxes' validation, the
''' quality label, and a saved favourite read back after the settings reload.
''' </summary>
Public Class TransformTests

    Private ReadOnly folder As String = NewFolder()

    Private Function WithPictures(ByVal count As Integer) As Global.BulkPicMe.BulkPicMe
        Dim window = MainWindow()
        ' Range(1, count) names the files p1.png through pN.png.
        Drop(window, Enumerable.Range(1, count).Select(Function(n) Picture(Path.Combine(folder, "p" & n & ".png"), 10, 10, Color.Red)).ToArray())
        Return window
    End Function

    Private Function Settings(ByVal item As ListViewItem) As String()
        ' Skips the folder, name, extension, height and width cells.
        Return Cells(item).Skip(5).ToArray()
    End Function

    <Fact>
    Public Sub ApplyToAllWritesEachTabsSettingIntoItsColumn()
        Dim window = WithPictures(2)
        window.txt_3HeightResize.Text = "50"
        window.txt_3WidthResize.Text = "640"
        window.cmb_3ResizeType.SelectedItem = "px"
        ' Each apply writes only the shown tab's column, so the tabs are applied one after
        ' another.
        ApplyToAll(window, window.tbpg_3Resize)
        window.rbtn_3Other.Checked = True
        window.txt_3Rotation.Text = "45"
        ApplyToAll(window, window.tbpg_3Rotation)
        ' FlipB appears in its column as Both.
        window.rbtn_3FlipB.Checked = True
        ApplyToAll(window, window.tbpg_3Flip)
        window.cmb3_Colour.SelectedItem = "Sepia"
        ' Brightness 75 follows the colour name as 75%.
        window.TrackBar_Brightness.Value = 75
        ApplyToAll(window, window.tbpg_5Colour)
        window.cmb_3OutputType.SelectedItem = "gif"
        window.TrackBar_CustomQuality.Value = 80
        ' The output cell joins a dot, the type and the quality, so gif and 80 give .gif 80%.
        ApplyToAll(window, window.tbpg_4OutputType)

        For Each item As ListViewItem In window.lstvw_ImageFiles.Items
            Assert.Equal({"50 px", "640 px", "45", "Both", "Sepia 75%", ".gif 80%"}, Settings(item))
        Next
    End Sub

    <Fact>
    Public Sub ApplyToSelectedAndClearTouchOnlyTheirPicturesAndTab()
        Dim window = WithPictures(2)
        Dim first = window.lstvw_ImageFiles.Items(0), second = window.lstvw_ImageFiles.Items(1)
        ' With no row selected, Apply to selected only warns.
        Assert.Equal({"Please select item(s) first"}, Answering(Sub() Click(window.btn_3Selected)))

        second.Selected = True
        window.tabcontrol_3Options.SelectedTab = window.tbpg_3Rotation
        window.rbtn_3270.Checked = True
        Click(window.btn_3Selected)
        window.tabcontrol_3Options.SelectedTab = window.tbpg_5Colour
        window.cmb3_Colour.SelectedItem = "Custom"
        ' The colour matrix window is closed before the apply, and the colour cell then holds
        ' Custom and the txt_CustomColour text.
        Forms.BulkPicMeColorMatrix.Close()
        Click(window.btn_3Selected)
        ' The unselected row keeps all six settings empty.
        Assert.Equal({"", "", "", "", "", ""}, Settings(first))
        Assert.Equal("270", second.SubItems(7).Text)
        Assert.Equal("Custom " & window.txt_CustomColour.Text, second.SubItems(9).Text)

        ' With no flip choice made, Apply to all writes Horizontal.
        ApplyToAll(window, window.tbpg_3Flip)
        ' Clearing acts only on the selected row and only in the shown tab's column, so second
        ' loses its flip but keeps its rotation of 270.
        Click(window.btn_3ClearSelected)
        Assert.Equal({"Horizontal", ""}, {first.SubItems(8).Text, second.SubItems(8).Text})
        Assert.Equal("270", second.SubItems(7).Text)

        ' Clear all empties the shown tab's column in every row.
        Click(window.btn_3ClearAll)
        Assert.Equal("", first.SubItems(8).Text)
    End Sub

    <Fact>
    Public Sub ApplyChecksTheResizeNumbersAndTheChoicesFirst()
        Dim window = WithPictures(1)
        Dim item = window.lstvw_ImageFiles.Items(0)
        window.txt_3HeightResize.Text = "abc"
        window.txt_3WidthResize.Text = "-5"
        ' Each bad box raises its own Error, and the cells read 100% rather than the typed text.
        Assert.Equal({"Error", "Error"}, ApplyToAll(window, window.tbpg_3Resize))
        Assert.Equal({"100%", "100%"}, {item.SubItems(5).Text, item.SubItems(6).Text})

        ' Zero is rejected as well.
        window.txt_3HeightResize.Text = "0"
        Assert.Equal({"Error"}, ApplyToAll(window, window.tbpg_3Resize))
        Assert.Equal({"Select colour conversion"}, ApplyToAll(window, window.tbpg_5Colour))
        Assert.Equal({"Select output type"}, ApplyToAll(window, window.tbpg_4OutputType))
        ' Tabs that fail their checks write nothing, so these cells stay empty.
        Assert.Equal({"", "", ""}, {item.SubItems(7).Text, item.SubItems(9).Text, item.SubItems(10).Text})

        ' A fresh main window has no pictures, so any apply only warns.
        MainWindow()
        Assert.Equal({"Import BulkPicMe images first"}, ApplyToAll(Forms.BulkPicMe, Forms.BulkPicMe.tbpg_3Flip))
    End Sub

    <Fact>
    Public Sub TheHeightAndRotationBoxesTakeOnlyNumbers()
        Dim window = MainWindow()
        ' Validating is raised by hand with its own arguments, so Cancel shows whether the box
        ' keeps the focus.
        Dim check As New ComponentModel.CancelEventArgs()
        window.txt_3HeightResize.Text = "x"
        Assert.Equal({"Not valid number"}, Answering(Sub() Fire(window.txt_3HeightResize, "Validating", check)))
        Assert.True(check.Cancel)

        check = New ComponentModel.CancelEventArgs()
        ' A decimal passes without a message.
        window.txt_3HeightResize.Text = "12.5"
        Assert.Empty(Answering(Sub() Fire(window.txt_3HeightResize, "Validating", check)))
        Assert.False(check.Cancel)

        ' check is reused here, its Cancel still False from the step before.
        window.txt_3Rotation.Text = ""
        Assert.Equal({"Not valid number"}, Answering(Sub() Fire(window.txt_3Rotation, "Validating", check)))
        Assert.True(check.Cancel)
    End Sub

    <Fact>
    Public Sub QualitySliderShowsItsValue()
        Dim window = MainWindow()
        window.TrackBar_CustomQuality.Value = 80
        ' Setting Value does not raise Scroll, so the event is fired to update the label.
        Fire(window.TrackBar_CustomQuality, "Scroll")
        Assert.Equal("80%", window.lbl_Quality.Text)
    End Sub

    <Fact>
    Public Sub FavouritesAreSavedAndOpenedAgainAfterARestart()
        Dim window = MainWindow()
        window.txt_3HeightResize.Text = "25"
        window.cmb_3ResizeType.SelectedItem = "px"
        window.rbtn_3Other.Checked = True
        window.txt_3Rotation.Text = "33"
        window.rbtn_3FlipV.Checked = True
        window.cmb3_Colour.SelectedItem = "Negative"
        window.TrackBar_Brightness.Value = 20
        window.cmb_3OutputType.SelectedItem = "tiff"
        window.TrackBar_CustomQuality.Value = 60
        Assert.Equal({"Save successful"}, Answering(Sub() Click(window.btn_SaveTransformation)))

        ' Reload drops the in-memory settings and reads back the stored ones, so the load below
        ' sees only what Save kept.
        Global.BulkPicMe.My.MySettings.Default.Reload()
        window = MainWindow()
        Assert.Equal({"Load successful"}, Answering(Sub() Click(window.btn_OpenTransformation)))
        ' The untouched width box loads as 100, and both labels show their values with %.
        Assert.Equal({"25", "100", "px", "33", "Negative", "20%", "tiff", "60%"},
                     {window.txt_3HeightResize.Text, window.txt_3WidthResize.Text, window.cmb_3ResizeType.Text, window.txt_3Rotation.Text,
                      window.cmb3_Colour.Text, window.lbl_brightness.Text, window.cmb_3OutputType.Text, window.lbl_Quality.Text})
        Assert.True(window.rbtn_3Other.Checked AndAlso window.rbtn_3FlipV.Checked)
        ' Child controls of a hidden tab page report Visible as False, so the colour tab is shown
        ' first.
        window.tabcontrol_3Options.SelectedTab = window.tbpg_5Colour
        ' A loaded Negative shows the brightness slider and the sample button and hides the custom
        ' text.
        Assert.True(window.TrackBar_Brightness.Visible AndAlso window.btn_LoadSample.Visible)
        Assert.False(window.txt_CustomColour.Visible)
    End Sub

End Class
