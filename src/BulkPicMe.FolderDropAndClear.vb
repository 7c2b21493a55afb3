' Handles the BulkPicMe form's folder import, drag-and-drop import, clearing of per-image
' transformation columns, output-option checkboxes and rotation input, and validates resize text
' boxes. Imports share one progress flow: the count, done and progress-bar controls are zeroed,
' each folder goes through FileCount and then AddToListbox, and dropped files go one by one to
' AddImageFile. lbl_Status.Text doubles as a shared signal, read as "Cancel" or "Pause" during and
' after imports and always put back to "Status" on exit. After each import, the tab captions are
' rebuilt from the current list view and error list counts.
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

#Region " Private functions "

    ''' <summary>
    ''' An empty box is accepted as is. Any other non-number, zero or negative value shows a
    ''' message, resets the box to 100 and returns focus to it, so "-5" becomes 100. The numeric
    ''' test comes first, so the later comparisons with 0 only convert text already known to be
    ''' numeric.
    ''' </summary>
    Private Sub CheckHeightResize()
        If txt_3HeightResize.Text = "" Then
            Exit Sub
        ElseIf Not IsNumeric(txt_3HeightResize.Text) Then
            MsgBox("You have not entered a number, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3HeightResize.Text = 100
            txt_3HeightResize.Focus()
        ElseIf txt_3HeightResize.Text = 0 Then
            MsgBox("You cannot resize by 0, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3HeightResize.Text = 100
            txt_3HeightResize.Focus()
        ElseIf txt_3HeightResize.Text < 0 Then
            MsgBox("You have entered a negative number, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3HeightResize.Text = 100
            txt_3HeightResize.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same rules as CheckHeightResize, applied to the width box: empty passes, while non-numeric,
    ''' zero or negative input becomes 100 and the box regains focus.
    ''' </summary>
    Private Sub CheckWidthResize()
        If txt_3WidthResize.Text = "" Then
            Exit Sub
        ElseIf Not IsNumeric(txt_3WidthResize.Text) Then
            MsgBox("You have not entered a number, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3WidthResize.Text = 100
            txt_3WidthResize.Focus()
        ElseIf txt_3WidthResize.Text = 0 Then
            MsgBox("You cannot resize by 0, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3WidthResize.Text = 100
            txt_3WidthResize.Focus()
        ElseIf txt_3WidthResize.Text < 0 Then
            MsgBox("You have entered a negative number, please try again", MsgBoxStyle.Exclamation, "Error")
            txt_3WidthResize.Text = 100
            txt_3WidthResize.Focus()
        End If
    End Sub

#End Region

#Region " Buttons "

    ''' <summary>
    ''' Imports one chosen folder. Cancelling the dialog or getting an empty path returns before any
    ''' counter or button is touched.
    ''' </summary>
    Private Sub btn_2AddAnotherFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_2AddAnotherFolder.Click
        lbl_Status.Text = "Status"
        If FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If FolderBrowserDialog1.SelectedPath <> vbNullString Then
            btn_Cancel.Visible = True
            btn_Pause.Visible = True
        Else
            Exit Sub
        End If
        ' Counters and the bar are zeroed before FileCount and AddToListbox run, so the figures
        ' shown belong to this folder alone.
        lbl_1Count.Text = 0
        lbl_1Done.Text = 0
        ProgressBar_1.Value = 0
        FileCount(FolderBrowserDialog1.SelectedPath)
        AddToListbox(FolderBrowserDialog1.SelectedPath)
        ' An empty list after the import means no images were added, so the run is wound up here
        ' instead of showing the completion message.
        If lstvw_ImageFiles.Items.Count() = 0 Then
            MsgBox("No BulkPicMe images found", MsgBoxStyle.Exclamation, _
              "No BulkPicMe images found")
            lbl_1Progress.Visible = False
            btn_Cancel.Visible = False
            btn_Pause.Visible = False
            lbl_Status.Text = "Status"
            tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
            tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
            Exit Sub
        End If
        lbl_1Progress.Visible = False
        ProgressBar_1.Visible = False
        ' The status label may have been changed while the import ran; its value picks which of
        ' the three closing messages is shown.
        If lbl_Status.Text = "Cancel" Then
            MsgBox("BulkPickMe imported " & lbl_1Done.Text & " of " & lbl_1Count.Text & _
              " images", MsgBoxStyle.Information, "Import cancelled")
        ElseIf lbl_Status.Text = "Pause" Then
            MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information, _
              "BulkPicMe paused")
            lbl_Status.Text = "Status"
        Else
            MsgBox("BulkPicMe import complete", MsgBoxStyle.Information, "Import complete")
        End If
        ' Captions, buttons and status are restored on every path that reaches here, so the next
        ' import starts from "Status".
        tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
        tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
        btn_Cancel.Visible = False
        btn_Pause.Visible = False
        lbl_Status.Text = "Status"
    End Sub

    ''' <summary>
    ''' Clears the transformation columns that belong to the open options tab, for selected rows
    ''' only. With nothing selected the warning still shows, and the loops then run over an empty
    ''' selection.
    ''' </summary>
    Private Sub btn_3ClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_3ClearSelected.Click
        If lstvw_ImageFiles.SelectedItems.Count = 0 Then MsgBox("You have not selected any item(s).", _
         MsgBoxStyle.Exclamation, "Please select item(s) first")
        ' The tab is chosen by its caption text, so a caption must match exactly; any other tab
        ' clears nothing. Resize owns columns 5 and 6, Rotation 7, Flip 8, Colour 9 and Output
        ' type 10.
        If tabcontrol_3Options.SelectedTab.Text = "Resize" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.SelectedItems()
                objItem.SubItems(5).Text = ""
                objItem.SubItems(6).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Rotation" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.SelectedItems()
                objItem.SubItems(7).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Flip" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.SelectedItems()
                objItem.SubItems(8).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Colour" Then
            For Each objItem In lstvw_ImageFiles.SelectedItems()
                objItem.SubItems(9).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Output type" Then
            For Each objItem In lstvw_ImageFiles.SelectedItems()
                objItem.SubItems(10).Text = ""
            Next
        End If
    End Sub

    ''' <summary>
    ''' Works like btn_3ClearSelected_Click, with the same tab-to-column mapping, but on every row,
    ''' and it returns early when the list is empty.
    ''' </summary>
    Private Sub btn_3ClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_3ClearAll.Click
        If lstvw_ImageFiles.Items.Count = 0 Then
            MsgBox("There are no images to clear transformation against", MsgBoxStyle.Exclamation, _
              "Import BulkPicMe images first")
            Exit Sub
        End If
        If tabcontrol_3Options.SelectedTab.Text = "Resize" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.Items()
                objItem.SubItems(5).Text = ""
                objItem.SubItems(6).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Rotation" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.Items()
                objItem.SubItems(7).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Flip" Then
            For Each objItem As ListViewItem In lstvw_ImageFiles.Items()
                objItem.SubItems(8).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Colour" Then
            For Each objItem In lstvw_ImageFiles.Items()
                objItem.SubItems(9).Text = ""
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Output type" Then
            For Each objItem In lstvw_ImageFiles.Items()
                objItem.SubItems(10).Text = ""
            Next
        End If
    End Sub

    ''' <summary>
    ''' Both checkbox handlers run the same sync, so toggling either box re-derives the whole state.
    ''' Browse is enabled only while the existing folder is not kept, and the filename box only
    ''' while the existing name is not kept.
    ''' </summary>
    Private Sub chkbx_4KeepExistingFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles chkbx_4KeepExistingFolder.CheckedChanged
        If Not chkbx_4KeepExistingFolder.Checked Then
            btn_4Browse.Enabled = True
        Else
            btn_4Browse.Enabled = False
        End If
        chkbx_4KeepExistingFilename.Enabled = True
        If Not chkbx_4KeepExistingFilename.Checked Then
            txt_4OutputFilename.Enabled = True
        Else
            txt_4OutputFilename.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same sync as chkbx_4KeepExistingFolder_CheckedChanged, so the pair stays consistent
    ''' whichever box changes.
    ''' </summary>
    Private Sub chkbx_4KeepExistingFilename_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles chkbx_4KeepExistingFilename.CheckedChanged
        If Not chkbx_4KeepExistingFolder.Checked Then
            btn_4Browse.Enabled = True
        Else
            btn_4Browse.Enabled = False
        End If
        chkbx_4KeepExistingFilename.Enabled = True
        If Not chkbx_4KeepExistingFilename.Checked Then
            txt_4OutputFilename.Enabled = True
        Else
            txt_4OutputFilename.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog result is not checked; only a non-empty selected path updates the output folder
    ''' box.
    ''' </summary>
    Private Sub btn_4Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btn_4Browse.Click
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath <> "" Then
            ' A folder chosen here is stored with a trailing path separator.
            txt_4OutputFolder.Text = FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar
        End If
    End Sub

    ''' <summary>
    ''' Selecting the first entries gives both combos a SelectedItem, which
    ''' lstvw_ImageFiles_DragDrop reads through cmb_1ViewType.SelectedItem.ToString.
    ''' </summary>
    Private Sub BulkPicMe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load
        cmb_1ViewType.SelectedIndex = 0
        cmb_3ResizeType.SelectedIndex = 0
    End Sub

    Private Sub lstvw_ImageFiles_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstvw_ImageFiles.DragEnter
        ' Only file-drop data gets an effect. Other data leaves the effect at its default, so the
        ' list view refuses that drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.All
    End Sub

    ''' <summary>
    ''' Imports every dropped path in order: folders go through FileCount and AddToListbox, and
    ''' single files go to AddImageFile. lbl_1Count starts as the number of dropped items.
    ''' </summary>
    Private Sub lstvw_ImageFiles_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstvw_ImageFiles.DragDrop
        lbl_Status.Text = "Status"
        btn_Cancel.Visible = True
        btn_Pause.Visible = True
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            Dim I As Integer

            ' Get full path of files
            myFiles = e.Data.GetData(DataFormats.FileDrop)

            lbl_1Count.Text = 0
            lbl_1Done.Text = 0
            ProgressBar_1.Value = 0
            lbl_1Progress.Visible = True
            ProgressBar_1.Visible = True
            lbl_1Count.Text = myFiles.Length

            For I = 0 To myFiles.Length - 1
                ' DoEvents lets queued UI messages run, so changes to the status label can reach
                ' the loop between items.
                Application.DoEvents()
                ' For a folder, cancel ends the import at once with no confirmation. The counters
                ' are then zeroed for that folder, so the shown progress covers only the current
                ' directory.
                If My.Computer.FileSystem.DirectoryExists(myFiles(I)) Then
                    If lbl_Status.Text = "Cancel" Then
                        lbl_1Progress.Visible = False
                        ProgressBar_1.Visible = False
                        MsgBox("BulkPickMe imported " & lbl_1Done.Text & " images", _
                          MsgBoxStyle.Information, "Import cancelled")
                        btn_Cancel.Visible = False
                        btn_Pause.Visible = False
                        lbl_Status.Text = "Status"
                        tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
                        tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
                        Exit Sub
                    End If
                    lbl_1Count.Text = 0
                    lbl_1Done.Text = 0
                    ProgressBar_1.Value = 0
                    FileCount(myFiles(I))
                    lbl_1Progress.Visible = True
                    ProgressBar_1.Visible = True
                    AddToListbox(myFiles(I))
                Else
                    ' For a file, cancel asks for confirmation first: Yes ends the import and No
                    ' puts the status back and goes on. Pause shows a blocking message and then
                    ' continues.
                    If lbl_Status.Text = "Cancel" Then
                        If MsgBox("Are you sure you wish to cancel BulkPicMe converting?", MsgBoxStyle.YesNo + _
                          MsgBoxStyle.Question, "Cancel?") = MsgBoxResult.Yes Then
                            lbl_1Progress.Visible = False
                            ProgressBar_1.Visible = False
                            MsgBox("BulkPickMe imported " & lbl_1Done.Text & " images", _
                              MsgBoxStyle.Information, "Import cancelled")
                            btn_Cancel.Visible = False
                            btn_Pause.Visible = False
                            lbl_Status.Text = "Status"
                            tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
                            tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
                            Exit Sub
                        Else
                            lbl_Status.Text = "Status"
                        End If
                    ElseIf lbl_Status.Text = "Pause" Then
                        MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information, _
                          "BulkPicMe paused")
                        lbl_Status.Text = "Status"
                    End If
                    ' From here on, an exception from the substring calls or from AddImageFile is
                    ' skipped and the loop moves on to the next path.
                    On Error Resume Next
                    ' Arguments are the extension from the last dot, the file name after the last
                    ' separator, and the folder before it. For "C:\pics\cat.photo.jpg" these are
                    ' ".jpg", "cat.photo" & ".jpg" = "cat.photo.jpg", and "C:\pics".
                    AddImageFile(myFiles(I).Substring(myFiles(I).LastIndexOf("."), myFiles(I).Length - myFiles(I).LastIndexOf(".")), _
                      Replace(myFiles(I).Substring(myFiles(I).LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, myFiles(I).Length - myFiles(I).LastIndexOf(IO.Path.DirectorySeparatorChar) - 1), myFiles(I).Substring(myFiles(I).LastIndexOf("."), _
                      myFiles(I).Length - myFiles(I).LastIndexOf(".")), "") & myFiles(I).Substring(myFiles(I).LastIndexOf("."), myFiles(I).Length - myFiles(I).LastIndexOf(".")), _
                      myFiles(I).Substring(0, myFiles(I).LastIndexOf(IO.Path.DirectorySeparatorChar)))
                End If
            Next I
            ' Same empty-list wind-up as the folder button, which also hides the progress bar
            ' here.
            If lstvw_ImageFiles.Items.Count() = 0 Then
                MsgBox("No BulkPicMe images found", MsgBoxStyle.Exclamation, "No BulkPicMe images found")
                lbl_1Progress.Visible = False
                ProgressBar_1.Visible = False
                btn_Cancel.Visible = False
                btn_Pause.Visible = False
                lbl_Status.Text = "Status"
                tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
                tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
                Exit Sub
            End If
            ' Any view other than Details reads a thumbnail size from two characters that start
            ' three from the end of the item text. An item text such as "Large (96)" gives
            ' CInt("96") = 96.
            If cmb_1ViewType.SelectedItem.ToString <> "Details" Then
                AllocateThumbnails(CInt(cmb_1ViewType.SelectedItem.ToString.Substring(cmb_1ViewType.SelectedItem.ToString.Length - 3, 2)))
            End If
            lbl_1Progress.Visible = False
            ProgressBar_1.Visible = False
            MsgBox("BulkPicMe import complete", MsgBoxStyle.Information, "Import complete")
        End If

        ' Reached after a completed import, or when the drop held no file list; captions, buttons
        ' and status are reset either way.
        tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
        tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
        btn_Cancel.Visible = False
        btn_Pause.Visible = False
        lbl_Status.Text = "Status"
    End Sub

    ''' <summary>
    ''' Rotates b about its centre onto a new bitmap of the same size, so parts that fall outside
    ''' are clipped and uncovered areas stay blank. Turning 200x100 by 90 degrees keeps only the
    ''' drawn band from x 50 to 150. The caller owns the returned bitmap, and b is left as it was.
    ''' </summary>
    Private Function RotateImage(ByVal b As Bitmap, ByVal angle As Single) As Bitmap

        'create a new empty bitmap to hold rotated image
        Dim rotatedImage As Bitmap = New Bitmap(b.Width, b.Height)

        'make a graphics object from the empty bitmap
        Dim g As Graphics = Graphics.FromImage(rotatedImage)

        'move rotation point to center of image
        g.TranslateTransform(CSng(b.Width) / 2, CSng(b.Height) / 2)

        'rotate
        g.RotateTransform(angle)

        'move image back
        g.TranslateTransform(-CSng(b.Width) / 2, -CSng(b.Height) / 2)

        'draw passed in image onto graphics object
        g.DrawImage(b, New Point(0, 0))
        ' Only the Graphics object is released here; rotatedImage stays open because it is
        ' returned.
        g.Dispose()

        Return rotatedImage

    End Function


    Private Sub txt_3Rotation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_3Rotation.LostFocus
    End Sub

    ''' <summary>
    ''' The rotation text box accepts input only while the "Other" option is chosen.
    ''' </summary>
    Private Sub rbtn_3Other_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtn_3Other.CheckedChanged
        If rbtn_3Other.Checked Then
            txt_3Rotation.Enabled = True
        Else
            txt_3Rotation.Enabled = False
        End If
    End Sub

#End Region

End Class
