' Runs the step-by-step screen of a batch image tool: it shows each step's instructions, moves
' between the import, transform, output and start stages, resets the controls, and imports image
' files into a list view. The current stage is not held in a variable; Sub_NextClick and
' Sub_PreviousClick read it from which headers and the Start button are enabled, and change it by
' toggling them. An import runs AddToListbox, then Recursive over the folder tree, then
' AddImageFile for each file, and finally AllocateThumbnails when a thumbnail view is chosen. The
' text of lbl_Status is the cancel and pause flag that the import loop polls, and lbl_1Done and
' lbl_1Count hold the progress counts as text.
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

#Region "Helpers"
#Region "Helpers - Button Steps"
    ''' <summary>
    ''' Each step string from "0" to "5" replaces the instruction text; any other string leaves the
    ''' current text as it was. The help buttons, both stage handlers and ReloadBulkPicMe call it
    ''' with the step that becomes current.
    ''' </summary>
    Private Sub SetSteps(ByRef stepNumber As String)
        If stepNumber = "0" Then
            txt_Instructions.Text = "Welcome to BulkPicMe, your one and only stop for batch image processing! " & _
                                    "BulkPicMe is a tiny application that allows you to resize, rotate, flip and convert batches of images in four easy steps. " & _
                                    "Import your images via folder, file or drag and drop; set your transformation options; set your output options; start BulkPicMe! " & _
                                    "For help on each step use the ? icon next to the necessary step."
        ElseIf stepNumber = "1" Then
            txt_Instructions.Text = "Step 1: Add BulkPicMe images by either folder or files. When you import a folder, you can include or exclude subfolders. " & _
                                    "You can then remove images you do not want in the list. You can also drag and drop folders and/or files onto the list. " & _
                                    "Choose your view of BulkPicMe images to include or exclude thumbnails in the combo box."
        ElseIf stepNumber = "2" Then
            txt_Instructions.Text = "Step 2: Choose your BulkPicMe transformation options. You can resize/rotate/flip selected or all BulkPicMe images. " & _
                                    "You can also change colours and brightness or transform images based on a custom colormatrix. " & _
                                    "Lastly you can convert to a different output format and quality. " & _
                                    "If you are not happy with a setting you have set then you can clear selected or all items. " & _
                                    "HINT: you do not have to fill all settings, you can set whatever you want ie. you can just resize, there is no need to also set the flip setting."
        ElseIf stepNumber = "3" Then
            txt_Instructions.Text = "Step 3: Choose your BulkPicMe output options. You are either able to overwrite current files or to save new files. " & _
                                    "If you choose not to overwrite files you can save files into the existing folder or different folder. " & _
                                    "You can choose to either keep existing filenames (will be renamed with _BulkPicMe on the end to avoid overwriting existing files). " & _
                                    "If there are already identical names it will rename with a number eg. if picture 1_BulkPicMe.jpg already exists it will rename to picture 1_BulkPicMe 0001.jpg) " & _
                                    "or a new starting filename (this is how you can BulkPicMe rename all your files. Will rename with sequential numbering)."
        ElseIf stepNumber = "4" Then
            txt_Instructions.Text = "Step 4: Start BulkPicMe!"
        ElseIf stepNumber = "5" Then
            txt_Instructions.Text = "Step 5: View errors in error box"
        End If
    End Sub 'Change cap pnl instructions
    ''' <summary>
    ''' The help buttons only show a step's instructions; they do not move the wizard, so the
    ''' enabled controls stay as they were.
    ''' </summary>
    Private Sub help1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help1.Click
        SetSteps("1")
    End Sub
    Private Sub Help2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Help2.Click
        SetSteps("2")
    End Sub
    Private Sub help3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles help3.Click
        SetSteps("3")
    End Sub
#End Region
#Region "Helpers - Other loose ends"
    Private Sub btnStartOver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartOver.Click
        ' Application.Restart closes this instance and starts a new one, so every setting and the
        ' image list come back in their startup state.
        Application.Restart()
    End Sub

    ''' <summary>
    ''' Cancel and Pause only set the flag in lbl_Status; the import and conversion loops poll it
    ''' between files.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        ' The label text itself is the flag: Recursive compares it with "Cancel" and "Pause" and
        ' writes "Status" back once the user resumes.
        lbl_Status.Text = "Cancel"
    End Sub
    Private Sub btn_Pause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Pause.Click
        lbl_Status.Text = "Pause"
    End Sub

    ''' <summary>
    ''' Mono validates every box when the window is closed, where .NET validates only the box
    ''' being left, so the empty rotation box kept the window from closing. The boxes are checked
    ''' as they are left, as on .NET.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the website shown in LinkLabel1 with the system's handler.
        OpenWithSystem(LinkLabel1.Text)
    End Sub


    ''' <summary>
    ''' Puts the step controls back to their defaults without restarting: it empties the image,
    ''' error and result lists, zeroes counters and progress bars, resets the transform and output
    ''' choices and the BulkPicMeColorMatrix window, and ends by showing the welcome text.
    ''' </summary>
    Private Sub ReloadBulkPicMe()
        'View files Step one
        cmb_1ViewType.SelectedIndex = 0
        ' The done and count labels double as counters: they hold numbers as text, and the import
        ' and thumbnail loops add to them with += and read them back with CInt.
        lbl_1Done.Text = 0
        lbl_1Count.Text = 0
        lbl_1Progress.Visible = False
        ProgressBar_1.Visible = False
        ProgressBar_1.Value = 0
        chk_1subfolder.Checked = True

        'View files step 1
        GrpBx_2.Enabled = True
        lstvw_ImageFiles.Items.Clear()
        lstbx_2Errors.Items.Clear()
        ' The tab titles carry their counts in brackets, so they restart at zero along with the
        ' emptied lists.
        tbpg_1BulkPicMe.Text = "BulkPicMe Pics (0)"
        tbpg_2Errors.Text = "Errors (0)"
        btn_2Add.Enabled = True
        btn_2AddAnotherFolder.Enabled = True
        btn_2Remove.Enabled = True
        tabcontrol_2Files.SelectedIndex = 0


        'Transform images step 2
        txt_3HeightResize.Text = "100"
        txt_3WidthResize.Text = "100"
        cmb_3ResizeType.SelectedIndex = 0
        rbtn_390.Checked = True
        txt_3Rotation.Text = Nothing
        rbtn_3FlipH.Checked = True
        TrackBar_Brightness.Visible = False
        lbl_brightness.Visible = False

        TrackBar_Brightness.Value = 50
        lbl_CustomBrightness.Visible = False
        TrackBar_Brightness.Visible = False
        lbl_brightness.Visible = False
        txt_CustomColour.Visible = False
        ' The text holds five rows of five comma-separated values, one row per line, as the
        ' custom colour window's Cancel writes them: the identity matrix.
        txt_CustomColour.Text = "1, 0, 0, 0, 0, " & Environment.NewLine & _
                              "0, 1, 0, 0, 0, " & Environment.NewLine & _
                              "0, 0, 1, 0, 0, " & Environment.NewLine & _
                              "0, 0, 0, 1, 0, " & Environment.NewLine & _
                              "0, 0, 0, 0, 1"

        PictureBox_CustomSample.Visible = False
        btn_LoadSample.Visible = False
        ' The sample box gets the image held by the hidden original sample box, undoing any
        ' preview drawn on it.
        PictureBox_CustomSample.Image = PictureBox_TempSampleOriginal.Image
        TrackBar_CustomQuality.Value = 100
        lbl_Quality.Text = "100%"
        'Ouput images
        cmb_3OutputType.SelectedIndex = -1
        cmb3_Colour.SelectedIndex = -1
        'Reload Advanced Option
        BulkPicMeColorMatrix.aa.Text = 1
        BulkPicMeColorMatrix.ab.Text = 0
        BulkPicMeColorMatrix.ac.Text = 0
        BulkPicMeColorMatrix.ad.Text = 0
        BulkPicMeColorMatrix.ae.Text = 0
        BulkPicMeColorMatrix.ba.Text = 0
        BulkPicMeColorMatrix.bb.Text = 1
        BulkPicMeColorMatrix.bc.Text = 0
        BulkPicMeColorMatrix.bd.Text = 0
        BulkPicMeColorMatrix.be.Text = 0
        BulkPicMeColorMatrix.ca.Text = 0
        BulkPicMeColorMatrix.cb.Text = 0
        BulkPicMeColorMatrix.cc.Text = 1
        BulkPicMeColorMatrix.cd.Text = 0
        BulkPicMeColorMatrix.ce.Text = 0
        BulkPicMeColorMatrix.da.Text = 0
        BulkPicMeColorMatrix.db.Text = 0
        BulkPicMeColorMatrix.dc.Text = 0
        BulkPicMeColorMatrix.dd.Text = 1
        BulkPicMeColorMatrix.de.Text = 0
        BulkPicMeColorMatrix.ea.Text = 0
        BulkPicMeColorMatrix.eb.Text = 0
        BulkPicMeColorMatrix.ec.Text = 0
        BulkPicMeColorMatrix.ed.Text = 0
        BulkPicMeColorMatrix.ee.Text = 1
        BulkPicMeColorMatrix.cmb_Presets.SelectedIndex = -1
        BulkPicMeColorMatrix.TrackBar_Brightness.Value = 50
        BulkPicMeColorMatrix.PictureBox_Original.Image = BulkPicMeColorMatrix.PictureBox_SampleOriginal.Image

        tbpg6_Converted.Text = "Converted"
        tbpg6_Error.Text = "Errors"
        lstvw6_Converted.Items.Clear()
        lstvw_6Errors.Items.Clear()
        ' Defaults: no overwrite, keep filename and keep folder, with empty folder and filename
        ' boxes, so Sub_NextClick's two empty-box checks at stage 3 pass with these settings.
        chkbx_4Overwrite.Checked = False
        chkbx_4KeepExistingFilename.Checked = True
        chkbx_4KeepExistingFolder.Checked = True
        txt_4OutputFilename.Text = Nothing
        txt_4OutputFolder.Text = Nothing
        lbl_5Progress.Text = Nothing
        lbl_5Progress.Visible = False
        ProgressBar_5.Value = 0
        ProgressBar_5.Visible = False
        lstvw6_Converted.Items.Clear()
        lstvw_6Errors.Items.Clear()
        tabcontrol_3Options.SelectedIndex = 0

        SetSteps("0")
    End Sub
#End Region

#End Region

#Region "Add Files - Button Next"
    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Sub_NextClick()
    End Sub
    ''' <summary>
    ''' Moves the wizard forward one stage, read from which of GrpBx_2, lbl_3Header, lbl_4Header and
    ''' btn_5Start are enabled. The tests run in order: stage 1 (both headers and Start off), stage
    ''' 2 (lbl_3Header on), stage 3 (lbl_4Header on). Each branch must leave exactly one header or
    ''' the Start button on, or the next click finds the wrong stage. At stage 4, with Start
    ''' enabled, no branch matches and the click does nothing.
    ''' </summary>
    Private Sub Sub_NextClick()
        If GrpBx_2.Enabled = True And lbl_3Header.Enabled = False And lbl_4Header.Enabled = False And btn_5Start.Enabled = False Then
            ' With no rows the stage flags stay untouched, so the next click tests stage 1 again.
            If lstvw_ImageFiles.Items.Count = 0 Then
                MsgBox("You have not imported any BulkPicMe images yet.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Add BulkPicMe images first")
                Exit Sub
            Else 'Next button click, changing to transform images
                'Enabling transform options
                btn_3All.Enabled = True
                btn_3ClearAll.Enabled = True
                btn_3ClearSelected.Enabled = True
                btn_3Selected.Enabled = True

                'Disable all add addfile/folder/remove
                btn_2Add.Enabled = False
                btn_2Remove.Enabled = False
                btn_2AddAnotherFolder.Enabled = False
                ' Enabling lbl_3Header is what marks stage 2 for the next Next or Previous click.
                lbl_3Header.Enabled = True
                tabcontrol_3Options.Enabled = True
                SetSteps("2")
                Exit Sub
            End If
        ElseIf GrpBx_2.Enabled = True And lbl_3Header.Enabled = True Then 'Output options
            ' Turning lbl_3Header off and lbl_4Header on moves the stage marker to 3.
            lbl_3Header.Enabled = False
            lbl_4Header.Enabled = True
            tabcontrol_3Options.Enabled = False
            btn_3All.Enabled = False
            btn_3Selected.Enabled = False
            btn_3ClearAll.Enabled = False
            btn_3ClearSelected.Enabled = False

            '******** Start of Output Option
            grpbx_4OutputOptions.Enabled = True
            btn_4Browse.Enabled = True
            chkbx_4KeepExistingFolder.Enabled = True
            chkbx_4Overwrite.Enabled = True
            If chkbx_4KeepExistingFolder.Checked = False Then 'Existing Folder
                btn_4Browse.Enabled = True
            Else
                btn_4Browse.Enabled = False
            End If
            chkbx_4KeepExistingFilename.Enabled = True
            If chkbx_4KeepExistingFilename.Checked = False Then
                txt_4OutputFilename.Enabled = True
            Else
                txt_4OutputFilename.Enabled = False
            End If
            If chkbx_4Overwrite.Checked = False Then
                grpbx_4OutputOptions.Enabled = True
            Else
                grpbx_4OutputOptions.Enabled = False
            End If
            SetSteps("3")
        ElseIf GrpBx_2.Enabled = True And lbl_4Header.Enabled = True Then
            ' Both checks stop a new folder or new filename that was chosen but left empty; the
            ' stage flags stay at 3 so the user can fill the box and click again.
            If chkbx_4KeepExistingFolder.Checked = False And txt_4OutputFolder.Text = "" Then
                MsgBox("You have selected to save to a new folder, please specify folder before continuing", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Please enter folder")
                Exit Sub
            Else
                If chkbx_4KeepExistingFilename.Checked = False And txt_4OutputFilename.Text = "" Then
                    MsgBox("You have selected to save to a new filename, please specify filename before continuing", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Please enter filename")
                    Exit Sub
                Else
                    ' Clearing lbl_4Header and enabling btn_5Start marks stage 4, where Next does
                    ' nothing and Previous returns to stage 3.
                    lbl_4Header.Enabled = False
                    grpbx_4OutputOptions.Enabled = False
                    btn_4Browse.Enabled = False
                    chkbx_4KeepExistingFolder.Enabled = False
                    chkbx_4Overwrite.Enabled = False
                    txt_4OutputFolder.Enabled = False
                    txt_4OutputFilename.Enabled = False
                    btn_5Start.Enabled = True

                    SetSteps("4")
                End If
            End If
        End If
    End Sub
#End Region

#Region "Add Files - Button Previous"
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Sub_PreviousClick()
    End Sub
    ''' <summary>
    ''' Moves the wizard back one stage, read from the same enabled flags as Sub_NextClick. At stage
    ''' 1 it returns at once; otherwise the first matching test decides: lbl_3Header on goes back to
    ''' 1, lbl_4Header on goes back to 2, and Start enabled goes back to 3. The imported list and
    ''' chosen settings are kept; only enabled controls change, plus the progress reset when leaving
    ''' stage 4.
    ''' </summary>
    Private Sub Sub_PreviousClick()
        If GrpBx_2.Enabled = True And lbl_3Header.Enabled = False And lbl_4Header.Enabled = False And btn_5Start.Enabled = False Then
            Exit Sub
        End If
        If lbl_3Header.Enabled = True Then 'add files
            'Re-add functionality to be able to add files and remove files
            btn_2Add.Enabled = True
            btn_2Remove.Enabled = True
            btn_2AddAnotherFolder.Enabled = True
            lbl_3Header.Enabled = False
            tabcontrol_3Options.Enabled = False
            SetSteps("1")
        ElseIf lbl_4Header.Enabled = True Then 'Transforming options
            lbl_3Header.Enabled = True
            lbl_4Header.Enabled = False
            tabcontrol_3Options.Enabled = True
            btn_3All.Enabled = True
            btn_3Selected.Enabled = True
            btn_3ClearAll.Enabled = True
            btn_3ClearSelected.Enabled = True
            '******** Start of output options
            grpbx_4OutputOptions.Enabled = False
            btn_4Browse.Enabled = False
            chkbx_4KeepExistingFolder.Enabled = False
            chkbx_4Overwrite.Enabled = False
            txt_4OutputFolder.Enabled = False
            txt_4OutputFilename.Enabled = False
            SetSteps("2")
        ElseIf GrpBx_2.Enabled = True And btn_5Start.Enabled = True Then
            'Reset Progress bar on output options
            lbl_5Progress.Text = Nothing
            lbl_5Progress.Visible = False
            ProgressBar_5.Value = 0
            ProgressBar_5.Visible = False
            ' The same enable rules as the stage 2 to 3 step in Sub_NextClick are applied again,
            ' so the output controls match the current check boxes.
            lbl_4Header.Enabled = True
            btn_4Browse.Enabled = True
            chkbx_4KeepExistingFolder.Enabled = True
            chkbx_4Overwrite.Enabled = True
            If chkbx_4KeepExistingFolder.Checked = False Then 'Existing Folder
                btn_4Browse.Enabled = True
            Else
                btn_4Browse.Enabled = False
            End If
            chkbx_4KeepExistingFilename.Enabled = True
            If chkbx_4KeepExistingFilename.Checked = False Then
                txt_4OutputFilename.Enabled = True
            Else
                txt_4OutputFilename.Enabled = False
            End If
            If chkbx_4Overwrite.Checked = False Then
                grpbx_4OutputOptions.Enabled = True
            Else
                grpbx_4OutputOptions.Enabled = False
            End If
            ' Disabling Start after enabling lbl_4Header leaves the flags in the stage 3 pattern.
            btn_5Start.Enabled = False
            SetSteps("3")
        End If
    End Sub
#End Region


#Region "Add Files - BulkPicMe Thumbnail"
    Private Sub cmb_1ViewType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_1ViewType.SelectedIndexChanged
        ' "Details" shows the list without thumbnails; the other views make thumbnails of the size
        ' in their text, as AddToListbox does.
        If cmb_1ViewType.SelectedItem.ToString = "Details" Then
            ' Removing the small image list drops the thumbnails from view but keeps every row.
            lstvw_ImageFiles.SmallImageList = Nothing
        Else
            ' The size is the two characters before the last one in the item text, turned into the
            ' Integer parameter by implicit conversion; an item ending in "(48)" would give "48"
            ' and so 48-pixel thumbnails. Only two-digit sizes can be read this way.
            AllocateThumbnails(cmb_1ViewType.SelectedItem.ToString.Substring(cmb_1ViewType.SelectedItem.ToString.Length - 3, 2))
        End If
    End Sub
    ''' <summary>
    ''' Imports the folder through Recursive, then, when a thumbnail view is chosen, rebuilds
    ''' thumbnails for the whole list, not only the rows just added.
    ''' </summary>
    Private Sub AddToListbox(ByVal folder As String)
        Recursive(folder)
        If cmb_1ViewType.SelectedItem.ToString <> "Details" Then
            AllocateThumbnails(cmb_1ViewType.SelectedItem.ToString.Substring(cmb_1ViewType.SelectedItem.ToString.Length - 3, 2))
        End If
    End Sub
    ''' <summary>
    ''' Builds one square thumbnail per list row and attaches the set as the list view's small image
    ''' list. Rows get ImageIndex 0, 1, 2 in list order, which matches because images go into the
    ''' ImageList in that same order. Any error, not only a lack of memory, jumps to Err and shows
    ''' the memory message; the list view then keeps whatever image list it had before.
    ''' </summary>
    Private Sub AllocateThumbnails(ByVal thumbnailsize As Integer)
        On Error GoTo Err
        ' An empty list returns before the progress bar is shown, which also keeps the percentage
        ' below from dividing by a zero count.
        If lstvw_ImageFiles.Items.Count = 0 Then
            Exit Sub
        End If
        Dim picture As Image
        Dim thumbnail As Image = Nothing
        Dim thumbnails As ImageList
        Dim counter As Integer
        thumbnails = New ImageList
        thumbnails.ImageSize = New System.Drawing.Size(thumbnailsize, thumbnailsize)

        'For listview status bar
        lbl_1Count.Text = 0
        lbl_1Done.Text = 0
        ProgressBar_1.Value = 0
        lbl_1Progress.Visible = True
        ProgressBar_1.Visible = True
        ' The count is the number of rows, so the progress text runs from "1 of N" to "N of N".
        lbl_1Count.Text = lstvw_ImageFiles.Items.Count

        For counter = 0 To lstvw_ImageFiles.Items.Count - 1
            ' DoEvents keeps the window responsive during a long run, so clicks are handled while
            ' this loop is working.
            Application.DoEvents()
            ' The full path is rebuilt from columns 0, 1 and 2: the folder with its trailing
            ' separator, the name without extension, then the extension. This relies on the row
            ' layout written in AddImageFile.
            picture = Image.FromFile(lstvw_ImageFiles.Items(counter).SubItems(0).Text & lstvw_ImageFiles.Items(counter).SubItems(1).Text & lstvw_ImageFiles.Items(counter).SubItems(2).Text)
            thumbnail = picture.GetThumbnailImage(thumbnailsize, thumbnailsize, Nothing, Nothing)
            ' The full-size image is disposed as soon as its thumbnail exists, releasing its
            ' memory and the file it was loaded from.
            picture.Dispose()
            thumbnails.Images.Add(thumbnail)
            thumbnail = Nothing
            lbl_1Done.Text += 1
            lbl_1Progress.Text = "BulkPickMe allocating thumbnail " & lbl_1Done.Text & " of " & lbl_1Count.Text
            ' Progress in percent: with 3 rows and 2 done, 100 / 3 * 2 = 66.67, which conversion
            ' to the Integer Value rounds to 67; the last row gives exactly 100.
            ProgressBar_1.Value = 100 / CInt(lbl_1Count.Text) * CInt(lbl_1Done.Text)
            Me.Refresh()
        Next
        Dim item As ListViewItem
        counter = 0
        For Each item In lstvw_ImageFiles.Items
            item.ImageIndex = counter
            counter += 1
        Next
        ' ImageIndex values are set before the list is attached, so the view finds each row's
        ' thumbnail in place when it redraws.
        lstvw_ImageFiles.SmallImageList = thumbnails
        thumbnails = Nothing
        lbl_1Progress.Visible = False
        ProgressBar_1.Visible = False
        Exit Sub
Err:
        thumbnails = Nothing
        lbl_1Progress.Visible = False
        ProgressBar_1.Visible = False
        MsgBox("BulkPicMe was not able to allocate so many thumbnails due to memory contraints, please try a small size thumbnail or use the preview instead", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Too many thumbnails")
    End Sub
    ''' <summary>
    ''' Adds one file to the image list when its extension, compared in lower case, is one of the
    ''' ten accepted image types; other files are skipped without touching the counters or the error
    ''' list. Dimensions come from the Windows shell's Dimensions property rather than from loading
    ''' the image, and a file whose lookup fails goes to the error list instead.
    ''' </summary>
    Private Sub AddImageFile(ByVal extension As String, ByVal filename As String, ByVal filefolder As String)
        If LCase(extension) = ".bmp" Or LCase(extension) = ".emf" Or LCase(extension) = ".exif" Or LCase(extension) = ".gif" Or LCase(extension) = ".ico" Or LCase(extension) = ".jpeg" Or LCase(extension) = ".jpg" Or LCase(extension) = ".png" Or LCase(extension) = ".tiff" Or LCase(extension) = ".wmf" Then
            ' Eleven slots, of which only indexes 0 to 4 are filled below; the rest stay Nothing.
            Dim row(10) As String
            Dim shell As New Shell32.Shell()
            Dim fileItem As Shell32.FolderItem2
            Dim item As ListViewItem
            ' On Error Resume Next lets a failing shell lookup fall through to the Err.Number test
            ' below instead of stopping the import.
            On Error Resume Next
            'End of image progress (errors with read write failed means will not affect getting image information)
            lbl_1Progress.Visible = True
            ProgressBar_1.Visible = True

            ' The shell folder is opened by path with a separator appended and the item looked up
            ' by file name. Replace removes an extension written twice in a row, such as
            ' ".jpg.jpg" in "a.jpg.jpg"; names without that pair pass unchanged.
            fileItem = CType(shell.NameSpace(filefolder & IO.Path.DirectorySeparatorChar).Items.Item(filename.Replace(extension & extension, "")), Shell32.FolderItem2)
            ' A file goes to the error list when the shell lookup raised an error, found no item or
            ' reports no dimensions. Err.Number is reset afterwards so the next file starts clean.
            If Err.Number = 0 AndAlso fileItem IsNot Nothing AndAlso (fileItem.ExtendedProperty("Dimensions") <> "") Then
                On Error GoTo 0

                row(0) = filefolder & IO.Path.DirectorySeparatorChar
                ' Replace removes every occurrence of the extension text, so "a.jpg" becomes "a";
                ' the extension comes from FileInfo.Extension in the name's own case, so the match
                ' is exact.
                row(1) = filename.Replace(extension, "")
                row(2) = extension
                ' The Dimensions text is split at its "x", assuming one space on each side. For
                ' "1920 x 1080", Len is 11 and InStr finds "x" at 6, so Right takes 11 - 6 - 1 = 4
                ' characters, "1080", for column 3, and Mid takes 6 - 2 = 4 characters from the
                ' start, "1920", for column 4.
                row(3) = Microsoft.VisualBasic.Right(fileItem.ExtendedProperty("Dimensions"), Len(fileItem.ExtendedProperty("Dimensions")) - InStr(fileItem.ExtendedProperty("Dimensions"), "x") - 1) & " px"
                row(4) = Mid(fileItem.ExtendedProperty("Dimensions"), 1, InStr(fileItem.ExtendedProperty("Dimensions"), "x") - 2) & " px"
                item = New ListViewItem(row)
                lstvw_ImageFiles.Items.Add(item)
            Else
                lstbx_2Errors.Items.Add(filefolder & IO.Path.DirectorySeparatorChar & filename)
                Err.Number = 0
            End If 'end of checking cannot read image
            ' Progress counts every file with an accepted extension, whether it joined the image
            ' list or the error list.
            lbl_1Done.Text += 1
            lbl_1Progress.Text = "BulkPickMe importing " & lbl_1Done.Text & " of " & lbl_1Count.Text
            ProgressBar_1.Value = 100 / CInt(lbl_1Count.Text) * CInt(lbl_1Done.Text)
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Imports every file directly in strPath through AddImageFile, then, when subfolders are
    ''' included, calls itself for each subfolder, so the tree is walked depth first with a folder's
    ''' files before its subfolders. Between files it polls lbl_Status: Cancel asks for confirmation
    ''' and Pause waits on a message box.
    ''' </summary>
    Private Function Recursive(ByVal strPath As String) As Object
        Dim folder As New System.IO.DirectoryInfo(strPath)
        Dim files As System.IO.FileInfo()
        Try
            files = folder.GetFiles
        Catch ex As UnauthorizedAccessException
            ' A folder that denies access is listed as an error, and the import goes on.
            lstbx_2Errors.Items.Add(strPath)
            Exit Function
        End Try
        Dim counter As Integer, subfolder As Integer
        For counter = 0 To files.Length - 1
            ' DoEvents is where Cancel and Pause clicks get handled, so the status test right
            ' after it sees them before the next file.
            Application.DoEvents()
            If lbl_Status.Text = "Cancel" Then 'Cancel conversion
                ' Yes leaves lbl_Status at "Cancel": this level returns, and each enclosing
                ' level's subfolder loop sees the same text and stops, ending the whole walk. No
                ' writes "Status" back and the import goes on with this file.
                Dim cancel1 As Boolean = MsgBox("Are you sure you wish to cancel BulkPicMe converting?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cancel?") = MsgBoxResult.Yes
                If cancel1 = True Then
                    Exit Function
                Else
                    lbl_Status.Text = "Status"
                End If
            ElseIf lbl_Status.Text = "Pause" Then
                ' The modal message box holds the import until OK, then the flag is cleared and
                ' this file is processed.
                MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "BulkPicMe paused")
                lbl_Status.Text = "Status"
            End If
            ' The file's folder path is passed as text, and AddImageFile appends the separator
            ' itself.
            AddImageFile(files(counter).Extension, files(counter).Name, files(counter).Directory.ToString)
        Next

        'Next code gets inner processes.
        If chk_1subfolder.Checked = True Then
            Dim subfolders As System.IO.DirectoryInfo() = folder.GetDirectories
            For subfolder = 0 To subfolders.Length - 1
                ' A Cancel confirmed in a deeper call is still set here, so this level stops at
                ' the next subfolder without asking again.
                If lbl_Status.Text = "Cancel" Then 'Cancel conversion
                    Exit For
                End If
                Recursive(subfolders(subfolder).FullName)
            Next
        End If
    End Function
#End Region
End Class
