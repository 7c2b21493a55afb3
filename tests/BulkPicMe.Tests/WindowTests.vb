''' <summary>
''' Checks the help labels, the preview window, and the buttons that pass results and the logo to
''' the system's opener. ShowsRedText renders a help label into a bitmap, using the text rendering
''' the application class sets, and scans it for reddish pixels. The preview test drops one picture,
''' applies rotation and an output type, and inspects the image in the preview form. The last test
''' puts a script named xdg-open first on PATH, so each request to open something is appended to a
''' file and read back.
''' </summary>
Public Class WindowTests

    Private ReadOnly folder As String = NewFolder()

    ''' <summary>
    ''' Whether the label, sized and drawn with the text rendering that the program's Main asks
    ''' for, shows red text.
    ''' </summary>
    Private Function ShowsRedText(ByVal label As Label) As Boolean
        ' The property is shared and non-public on the base application class, so FlattenHierarchy
        ' lets reflection find it from the derived type.
        Dim rendering = GetType(Global.BulkPicMe.My.MyApplication).GetProperty("UseCompatibleTextRendering", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.FlattenHierarchy)
        label.UseCompatibleTextRendering = CBool(rendering.GetValue(Nothing))
        label.AutoSize = False
        ' Switching AutoSize off and on makes the label measure itself again with the rendering
        ' just set.
        label.AutoSize = True
        Using shot As New Bitmap(label.Width, label.Height)
            label.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
            ' Index i walks the pixels row by row as (i Mod width, i \ width); red above 200 with
            ' green below 80 counts as red text.
            Return Enumerable.Range(0, shot.Width * shot.Height).Select(Function(i) shot.GetPixel(i Mod shot.Width, i \ shot.Width)).Any(Function(c) c.R > 200 AndAlso c.G < 80)
        End Using
    End Function

    <Fact>
    Public Sub HelpLabelsShowTheHelpOfTheirStep()
        Dim window = MainWindow()
        Assert.True({window.help1, window.Help2, window.help3}.All(AddressOf ShowsRedText))
        Click(window.help1)
        Assert.StartsWith("Step 1: Add BulkPicMe images", window.txt_Instructions.Text)
        Click(window.Help2)
        Assert.StartsWith("Step 2: Choose your BulkPicMe transformation options", window.txt_Instructions.Text)
        Click(window.help3)
        Assert.StartsWith("Step 3: Choose your BulkPicMe output options", window.txt_Instructions.Text)
    End Sub

    <Fact>
    Public Sub PreviewShowsTheSelectedPictureWithItsSettings()
        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "a.png"), 40, 20, Color.Red))
        ' A read-only picture is only read.
        File.SetAttributes(Path.Combine(folder, "a.png"), FileAttributes.ReadOnly)
        ' With no row selected, Preview only warns.
        Assert.Equal({"Nothing to preview"}, Answering(Sub() Click(window.btn_Preview)))

        ' With the rotation tab's defaults, the 40 by 20 picture comes back 20 wide by 40 high, as
        ' a quarter turn gives.
        ApplyToAll(window, window.tbpg_3Rotation)
        window.cmb_3OutputType.SelectedItem = "wmf"
        ApplyToAll(window, window.tbpg_4OutputType)
        window.lstvw_ImageFiles.Items(0).Selected = True
        Assert.Empty(Answering(Sub() Click(window.btn_Preview)))
        Dim preview = Application.OpenForms.OfType(Of Global.BulkPicMe.frm_PicPreview)().Single()
        Assert.Equal(New Size(20, 40), preview.PicPreview.Image.Size)
        ' Even with wmf chosen as output, the preview holds a 32-bit ARGB bitmap.
        Assert.Equal(Imaging.PixelFormat.Format32bppArgb, preview.PicPreview.Image.PixelFormat)
        ' A clockwise quarter turn moves the blue top-left quarter to the top right, which covers
        ' (15, 5) in the 20-wide image.
        Assert.InRange(CInt(DirectCast(preview.PicPreview.Image, Bitmap).GetPixel(15, 5).B), 240, 255)
        ' The picture box takes the image size, and AutoScroll lets a larger picture scroll.
        Assert.Equal(New Size(20, 40), preview.PicPreview.Size)
        Assert.True(preview.AutoScroll)

        File.Delete(Path.Combine(folder, "a.png"))
        ' With the source gone, Preview reports an error instead of failing.
        Assert.Equal({"Preview error"}, Answering(Sub() Click(window.btn_Preview)))
    End Sub

    <Fact>
    Public Sub ResultsAndTheLogoOpenWithTheSystemsHandler()
        Dim opened = Path.Combine(folder, "opened.txt")
        Dim handler = Path.Combine(folder, "xdg-open")
        ' The script appends its first argument to opened.txt as a line.
        File.WriteAllText(handler, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        Process.Start("chmod", "+x """ & handler & """").WaitForExit()
        ' Putting the folder first on PATH makes a call to xdg-open by name find this script.
        Environment.SetEnvironmentVariable("PATH", folder & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))

        Dim window = MainWindow()
        Drop(window, Picture(Path.Combine(folder, "a.png"), 4, 4, Color.Red))
        ApplyToAll(window, window.tbpg_3Flip)
        ' Start converts the flipped picture and fills the converted list.
        Answering(Sub() Click(window.btn_5Start))
        ' Without a selected converted row, both view buttons only warn.
        Assert.Equal({"Nothing to view"}, Answering(Sub() Click(window.btn_ViewConvertedImage)))
        Assert.Equal({"Nothing to view"}, Answering(Sub() Click(window.btn_ViewConvertedFolder)))

        window.lstvw6_Converted.Items(0).Selected = True
        Click(window.btn_ViewConvertedImage)
        Click(window.btn_ViewConvertedFolder)
        Click(window.PictureBox1)
        ' The opener runs as separate processes, so the test polls for up to ten seconds until
        ' three lines are there.
        Dim deadline = Date.Now.AddSeconds(10)
        Do While (Not File.Exists(opened) OrElse File.ReadAllLines(opened).Length < 3) AndAlso Date.Now < deadline
            Threading.Thread.Sleep(50)
        Loop
        ' The lines can arrive in any order, so they are sorted by length; the converted file
        ' keeps its extension after an added suffix.
        Assert.Equal({"http://www.picsoft.example", folder & Path.DirectorySeparatorChar, Path.Combine(folder, "a_BulkPicMe.png")},
                     File.ReadAllLines(opened).OrderBy(Function(line) line.Length))
    End Sub

End Class
