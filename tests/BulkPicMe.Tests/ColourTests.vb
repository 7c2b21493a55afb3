Imports System.Threading

Public Class ColourTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own fresh
    ''' folder for its pictures.
    ''' </summary>
    Private ReadOnly folder As String = NewFolder()

    Private Function Sample(ByVal window As Global.BulkPicMe.BulkPicMe, ByVal x As Integer, ByVal y As Integer) As Color
        ' Reads one pixel of the sample picture the main window draws for the chosen colour
        ' conversion.
        Return DirectCast(window.PictureBox_CustomSample.Image, Bitmap).GetPixel(x, y)
    End Function

    Private Function Matrix() As Global.BulkPicMe.BulkPicMeColorMatrix
        ' Returns the one open colour-matrix window, or Nothing when none is open. The tests use
        ' this to tell whether choosing or leaving "Custom" opened or closed that window.
        Return Application.OpenForms.OfType(Of Global.BulkPicMe.BulkPicMeColorMatrix)().SingleOrDefault()
    End Function

    <Fact>
    Public Sub ConversionAndSliderRedrawTheLoadedSample()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "red.png"), 64, 64, Color.Red))
        window.tabcontrol_3Options.SelectedTab = window.tbpg_5Colour
        window.cmb3_Colour.SelectedItem = "Grayscale"
        Assert.True(window.TrackBar_Brightness.Visible AndAlso window.PictureBox_CustomSample.Visible AndAlso window.btn_LoadSample.Visible)
        ' No file is selected yet, so loading a sample only reports that there is nothing to load.
        Assert.Equal({"Nothing to load"}, Answering(Sub() Click(window.btn_LoadSample)))

        window.lstvw_ImageFiles.Items(0).Selected = True
        Click(window.btn_LoadSample)
        ' Grayscale of pure red keeps 0.299 of its red in every channel: 0.299 × 255 = 76.2, which
        ' becomes 76.
        Assert.Equal(Color.FromArgb(255, 76, 76, 76), Sample(window, 50, 50))
        Assert.Equal(Color.FromArgb(255, 29, 29, 29), Sample(window, 5, 5))

        ' The brightness values tested fit an offset of (value − 50) / 50 added to each channel.
        ' At 100 the offset is +1, which pushes every channel to 255. At 50 it is 0, which brings
        ' back the plain grayscale 76.
        window.TrackBar_Brightness.Value = 100
        Fire(window.TrackBar_Brightness, "Scroll")
        Assert.Equal("100%", window.lbl_brightness.Text)
        Assert.Equal(Color.FromArgb(255, 255, 255, 255), Sample(window, 50, 50))

        window.TrackBar_Brightness.Value = 50
        Fire(window.TrackBar_Brightness, "Scroll")
        Assert.Equal(Color.FromArgb(255, 76, 76, 76), Sample(window, 50, 50))
        window.cmb3_Colour.SelectedItem = "Negative"
        ' Changing the conversion redraws the sample without a new load. The negative of red (255,
        ' 0, 0) is (0, 255, 255).
        Assert.Equal(Color.FromArgb(255, 0, 255, 255), Sample(window, 50, 50))

        window.cmb3_Colour.SelectedIndex = -1
        ' Clearing the choice hides the slider, the sample and the custom-matrix text together.
        Assert.False(window.TrackBar_Brightness.Visible OrElse window.PictureBox_CustomSample.Visible OrElse window.txt_CustomColour.Visible)
    End Sub

    <Fact>
    Public Sub CustomOpensTheColourWindowWhoseSetWritesTheMatrix()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "red.png"), 64, 64, Color.Red))
        window.tabcontrol_3Options.SelectedTab = window.tbpg_5Colour
        window.cmb3_Colour.SelectedItem = "Custom"
        Dim custom = Matrix()
        Assert.NotNull(custom)
        Assert.False(window.TrackBar_Brightness.Visible)
        ' The colour window lists each dropped file by its full path as a picture to sample.
        Assert.Equal({Path.Combine(folder, "red.png")}, custom.cmb_images.Items.Cast(Of String)())

        custom.cmb_images.SelectedIndex = 0
        custom.TrackBar_Brightness.Value = 25
        ' A value of 25 gives an offset of −0.5 on red: 255 − 127.5 leaves 127 or 128 depending on
        ' rounding. Green and blue stay at 0.
        Fire(custom.TrackBar_Brightness, "Scroll")
        Dim darker = DirectCast(custom.PictureBox_Sample.Image, Bitmap).GetPixel(50, 50)
        Assert.Equal({0, 0, 255}, {CInt(darker.G), CInt(darker.B), CInt(darker.A)})
        Assert.InRange(CInt(darker.R), 127, 128)
        custom.cmb_Presets.SelectedItem = "Negative"
        Assert.Equal(Color.FromArgb(255, 0, 255, 255), DirectCast(custom.PictureBox_Sample.Image, Bitmap).GetPixel(50, 50))
        custom.cmb_Presets.SelectedItem = "Grayscale"
        Assert.Equal(Color.FromArgb(255, 76, 76, 76), DirectCast(custom.PictureBox_Sample.Image, Bitmap).GetPixel(50, 50))
        custom.TrackBar_Brightness.Value = 75
        Fire(custom.TrackBar_Brightness, "Scroll")
        ' Brightness 75 puts (75 − 50) / 50 = 0.5 into the first three places of the fifth row and
        ' leaves the grayscale rows untouched.
        Assert.Equal({"0.5", "0.5", "0.5", "0", "1"}, {custom.ea.Text, custom.eb.Text, custom.ec.Text, custom.ed.Text, custom.ee.Text})
        Click(custom.btn_Set)

        ' Set closes the colour window and writes the matrix into the main window. Each row ends
        ' in ", " and a line break, except the last.
        Assert.Null(Matrix())
        Assert.True(window.txt_CustomColour.Visible)
        Assert.Equal("0.299, 0.299, 0.299, 0, 0, " & Environment.NewLine & "0.587, 0.587, 0.587, 0, 0, " & Environment.NewLine &
                     "0.114, 0.114, 0.114, 0, 0, " & Environment.NewLine & "0, 0, 0, 1, 0, " & Environment.NewLine & "0.5, 0.5, 0.5, 0, 1",
                     window.txt_CustomColour.Text)
    End Sub

    <Fact>
    Public Sub ResetAndCancelPutTheIdentityBackAndCustomPresetsAreKept()
        Dim window = MainWindow()
        window.cmb3_Colour.SelectedItem = "Custom"
        Dim custom = Matrix()
        custom.cmb_Presets.SelectedItem = "Negative"
        Assert.Equal("-1", custom.aa.Text)
        Click(custom.btn_Reset)
        ' Reset restores the identity values and clears the preset choice to −1.
        Assert.Equal({"1", "-1"}, {custom.aa.Text, CStr(custom.cmb_Presets.SelectedIndex)})

        custom.cmb_Presets.SelectedItem = "Custom 2"
        custom.aa.Text = "2"
        custom.ab.Text = "0.25"
        Assert.Equal({"Custom preset 2 saved"}, Answering(Sub() Click(custom.SavePreset)))
        ' Reloading the settings from their store shows that the saved custom preset comes back
        ' from storage and not from memory.
        Global.BulkPicMe.My.MySettings.Default.Reload()
        Click(custom.btn_Cancel)
        Assert.Null(Matrix())
        ' Cancel closes the window and writes the identity matrix, not the values still being
        ' edited.
        Assert.Equal("1, 0, 0, 0, 0, " & Environment.NewLine & "0, 1, 0, 0, 0, " & Environment.NewLine & "0, 0, 1, 0, 0, " & Environment.NewLine &
                     "0, 0, 0, 1, 0, " & Environment.NewLine & "0, 0, 0, 0, 1", window.txt_CustomColour.Text)

        window.cmb3_Colour.SelectedIndex = -1
        window.cmb3_Colour.SelectedItem = "Custom"
        Matrix().cmb_Presets.SelectedItem = "Custom 2"
        ' Choosing the saved custom preset again in a newly opened window brings back the values
        ' stored under it.
        Assert.Equal({"2", "0.25"}, {Matrix().aa.Text, Matrix().ab.Text})
    End Sub

    <Fact>
    Public Sub OpeningFavouritesWithCustomDoesNotOpenTheColourWindow()
        Dim window = MainWindow()
        window.cmb3_Colour.SelectedItem = "Custom"
        Matrix().Close()
        ' The save is made while "Custom" is chosen but with the colour window already closed.
        Answering(Sub() Click(window.btn_SaveTransformation))

        window = MainWindow()
        Assert.Equal({"Load successful"}, Answering(Sub() Click(window.btn_OpenTransformation)))
        Assert.Equal("Custom", window.cmb3_Colour.Text)
        ' Loading a saved transformation puts "Custom" back in the list without opening the colour
        ' window. The custom text still shows on the colour tab.
        Assert.Null(Matrix())
        window.tabcontrol_3Options.SelectedTab = window.tbpg_5Colour
        Assert.True(window.txt_CustomColour.Visible)
    End Sub

End Class
