' Builds a list of image files and records, per image, the transformations chosen on the form.
' Files arrive through a multi-select open dialog or a recursive folder walk, and each one is
' handed to AddImageFile. FileCount keeps a running tally of matching picture files in the text of
' lbl_1Count. The long loops call Application.DoEvents and poll lbl_Status.Text: "Cancel" stops
' them after a confirmation, and "Pause" holds them on a message box. The apply buttons read the
' caption of the selected options tab and write a text description of the chosen setting into
' subitem columns 5 to 10, for every row or only the selected ones.
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

#Region "Recursive"
    ''' <summary>
    ''' Walks oDir depth-first. Every file in the folder goes to AddImageFile with its extension,
    ''' name and folder path, and then each subfolder is walked the same way. No extension filter is
    ''' applied at this point.
    ''' </summary>
    Private Function Recursive(ByVal oDir As System.IO.DirectoryInfo, _
           ByVal intLevel As Integer)
        Dim i As Integer
        Dim files() As System.IO.FileInfo = oDir.GetFiles
        Dim directories() As System.IO.DirectoryInfo
        For i = 0 To files.Length - 1
            Application.DoEvents() 'Allows cancel button and such to be clicked.
            ' Checked before each file. Answering Yes leaves lbl_Status.Text at "Cancel", which
            ' makes each enclosing call stop at its subfolder check as well. Answering No resets
            ' the status to "Status" and the walk goes on.
            If lbl_Status.Text = "Cancel" Then
                If MsgBox("Are you sure you wish to cancel BulkPicMe converting?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cancel?") = MsgBoxResult.Yes Then
                    Exit Function
                Else : lbl_Status.Text = "Status" : End If
            ElseIf lbl_Status.Text = "Pause" Then
                ' The modal box blocks the walk until OK is pressed, and the status is then reset
                ' so the next file does not pause again.
                MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information, "BulkPicMe paused")
                lbl_Status.Text = "Status"
            End If
            Call AddImageFile(files(i).Extension, files(i).Name, files(i).Directory.ToString)

        Next
        ' Subfolders are read only after all files of this folder, so a folder's own files are
        ' listed before those of its children.
        directories = oDir.GetDirectories
        For i = 0 To directories.Length - 1

            ' There is no DoEvents here; this check only sees the "Cancel" that a confirmed cancel
            ' deeper down has left in place.
            If lbl_Status.Text = "Cancel" Then Exit Function

            Recursive(directories(i), intLevel + 1)
        Next
    End Function
    ''' <summary>
    ''' Adds to lbl_1Count the number of files in strPath whose lower-cased extension is one of ten
    ''' picture types. With chk_1subfolder ticked, it also counts every folder below through the
    ''' DirectoryInfo overload. For example, a.JPG, b.txt and c.png at the top plus d.gif in a
    ''' subfolder add 3 when the box is ticked and 2 when it is not.
    ''' </summary>
    Private Function FileCount(ByVal strPath As String)
        Dim dirinfo As New System.IO.DirectoryInfo(strPath)
        Dim files() As System.IO.FileInfo
        Dim directories() As System.IO.DirectoryInfo
        Dim i, j As Integer
        Try
            files = dirinfo.GetFiles()
        Catch ex As UnauthorizedAccessException
            ' A folder that denies access counts nothing; the import lists it as an error.
            Exit Function
        End Try
        For i = 0 To files.Length - 1
            If (LCase(files(i).Extension) = ".bmp" Or _
                LCase(files(i).Extension) = ".emf" Or _
                LCase(files(i).Extension) = ".exif" Or _
                LCase(files(i).Extension) = ".gif" Or _
                LCase(files(i).Extension) = ".ico" Or _
                LCase(files(i).Extension) = ".jpeg" Or _
                LCase(files(i).Extension) = ".jpg" Or _
                LCase(files(i).Extension) = ".png" Or _
                LCase(files(i).Extension) = ".tiff" Or _
                LCase(files(i).Extension) = ".wmf") Then
                ' The label text is the running total: CInt reads it, and the sum is stored back
                ' as text. The label must therefore hold a number before the first call, or CInt
                ' throws.
                lbl_1Count.Text = CInt(lbl_1Count.Text) + 1
            End If
        Next
        ' Only this first level looks at the checkbox; the overload then recurses through all
        ' deeper folders on its own.
        If chk_1subfolder.Checked = True Then
            directories = dirinfo.GetDirectories
            For j = 0 To directories.Length - 1
                Call FileCount(directories(j), 1)
            Next
        End If
    End Function
    ''' <summary>
    ''' Counts the same ten picture types in oDir and in every folder beneath it, with no depth
    ''' limit and no subfolder check, so that the count matches what the import lists.
    ''' </summary>
    Private Function FileCount(ByVal oDir As System.IO.DirectoryInfo, _
                            ByVal intLevel As Integer)
        Dim i As Integer
        Dim files() As System.IO.FileInfo
        Dim directories() As System.IO.DirectoryInfo
        Try
            files = oDir.GetFiles()
        Catch ex As UnauthorizedAccessException
            ' As in the top-level handler, a folder whose files cannot be read adds nothing, and
            ' its subfolders are not visited.
            Exit Function
        End Try
        For i = 0 To files.Length - 1
            If (LCase(files(i).Extension) = ".jpg" Or _
                LCase(files(i).Extension) = ".jpeg" Or _
                LCase(files(i).Extension) = ".bmp" Or _
                LCase(files(i).Extension) = ".emf" Or _
                LCase(files(i).Extension) = ".exif" Or _
                LCase(files(i).Extension) = ".gif" Or _
                LCase(files(i).Extension) = ".ico" Or _
                LCase(files(i).Extension) = ".tiff" Or _
                LCase(files(i).Extension) = ".wmf" Or _
                LCase(files(i).Extension) = ".png") Then
                lbl_1Count.Text = CInt(lbl_1Count.Text) + 1
            End If
        Next
        directories = oDir.GetDirectories
        For i = 0 To directories.Length - 1
            ' Every level adds into the same label, so the final text is the total for the whole
            ' tree.
            Call FileCount(directories(i), intLevel + 1)
        Next
    End Function
#End Region
#Region "Events"
    ''' <summary>
    ''' Removes every selected row; with nothing selected it only shows a warning.
    ''' </summary>
    Private Sub btn_2Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2Remove.Click
        If lstvw_ImageFiles.SelectedItems.Count = 0 Then
            MsgBox("You have not selected a BulkPicMe image to remove", MsgBoxStyle.Exclamation, "Nothing to remove")
            Exit Sub
        End If
        For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
            lstvw_ImageFiles.Items.Remove(lvi)
        Next
    End Sub
    ''' <summary>
    ''' Imports the files picked in OpenFileDialog1 with one AddImageFile call per path. For any
    ''' view type other than "Details" it then builds thumbnails, and it updates the tab captions
    ''' with the list and error counts. Rows already in the list stay, so each import adds to them.
    ''' </summary>
    Private Sub btn_2Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2Add.Click
        Dim strInputPath As String
        ' Clears a "Cancel" or "Pause" left over from an earlier run, so the loop does not stop on
        ' its first file.
        lbl_Status.Text = "Status"
        ' Cancel, or zero file names, leaves the counters untouched and imports nothing.
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        If OpenFileDialog1.FileNames.Count - 1 = -1 Then Exit Sub
        ' The counters restart for this batch. lbl_1Count ends up as the number of chosen files,
        ' which is the total the cancel message reports against.
        lbl_1Count.Text = 0
        lbl_1Done.Text = 0
        ProgressBar_1.Value = 0
        lbl_1Count.Text = OpenFileDialog1.FileNames.Count

        ' The cancel and pause buttons are visible only while the loop runs, and both ways out of
        ' the loop hide them again.
        btn_Cancel.Visible = True
        btn_Pause.Visible = True
        For Each strInputPath In OpenFileDialog1.FileNames
            Application.DoEvents() 'Allows cancel button and such to be clicked.
            ' On a confirmed cancel, the progress display is hidden and lbl_1Done of lbl_1Count is
            ' reported. The buttons are then hidden, the status is reset and the tab captions are
            ' refreshed before leaving.
            If lbl_Status.Text = "Cancel" Then  'Checks whether cancel button was pressed.
                If MsgBox("Are you sure you wish to cancel BulkPicMe converting?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Cancel?") = MsgBoxResult.Yes Then
                    lbl_1Progress.Visible = False
                    ProgressBar_1.Visible = False
                    MsgBox("BulkPickMe imported " & lbl_1Done.Text & " of " & lbl_1Count.Text & " images", MsgBoxStyle.Information, "Import cancelled")
                    btn_Cancel.Visible = False
                    btn_Pause.Visible = False
                    lbl_Status.Text = "Status"
                    tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
                    tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
                    Exit Sub
                Else : lbl_Status.Text = "Status" : End If
            ElseIf lbl_Status.Text = "Pause" Then   'Checks whether pause button was pressed.
                ' Modal wait; afterwards the status is reset so the next path is processed
                ' normally.
                MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information, "BulkPicMe paused")
                lbl_Status.Text = "Status"
            End If
            ' From this line to the end of the Sub, every run-time error is passed over and
            ' execution continues with the next statement. This includes errors in the thumbnail
            ' step below.
            On Error Resume Next
            ' Splits the path at the last separator and the last "." and passes extension, name and
            ' folder. For C:\Pics\a.b.jpg it passes ".jpg", "a.b.jpg" and "C:\Pics". A path with
            ' no dot makes Substring throw, and the call is then skipped, so that file is not
            ' listed.
            Call AddImageFile(strInputPath.Substring(strInputPath.LastIndexOf("."), (strInputPath.Length - strInputPath.LastIndexOf("."))), Replace((strInputPath.Substring(strInputPath.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1, (strInputPath.Length - strInputPath.LastIndexOf(IO.Path.DirectorySeparatorChar) - 1))), (strInputPath.Substring(strInputPath.LastIndexOf("."), (strInputPath.Length - strInputPath.LastIndexOf(".")))), "") & (strInputPath.Substring((strInputPath.LastIndexOf(".")), (strInputPath.Length - strInputPath.LastIndexOf(".")))), strInputPath.Substring(0, (strInputPath.LastIndexOf(IO.Path.DirectorySeparatorChar))))
        Next
        btn_Cancel.Visible = False
        btn_Pause.Visible = False
        ' The check covers the whole list, including rows from earlier imports, so it fires only
        ' when no row is listed at all.
        If lstvw_ImageFiles.Items.Count = 0 Then
            MsgBox("No BulkPicMe images found", MsgBoxStyle.Exclamation, "No BulkPicMe images found")
            lbl_1Progress.Visible = False
            Exit Sub
        End If
        ' For other view types, the thumbnail size is the two characters just before the last
        ' character of the item text. An item ending in "32)" gives 32.
        If cmb_1ViewType.SelectedItem.ToString <> "Details" Then
            Call AllocateThumbnails(CInt(cmb_1ViewType.SelectedItem.ToString.Substring(cmb_1ViewType.SelectedItem.ToString.Length - 3, 2)))
        End If
        lbl_1Progress.Visible = False
        ProgressBar_1.Visible = False
        MsgBox("BulkPicMe import complete", MsgBoxStyle.Information, "Import complete")
        tbpg_1BulkPicMe.Text = "BulkPicMe pics (" & lstvw_ImageFiles.Items.Count & ")"
        tbpg_2Errors.Text = "Errors (" & lstbx_2Errors.Items.Count & ")"
    End Sub
    ''' <summary>
    ''' Writes the setting of the options tab with the selected caption into every row. Columns 5
    ''' and 6 get height and width, 7 the rotation, 8 the flip, 9 the colour and 10 the output type.
    ''' Only the text of the rows changes here; no image is touched.
    ''' </summary>
    Private Sub btn_3All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3All.Click
        If lstvw_ImageFiles.Items.Count = 0 Then
            MsgBox("There are no images to apply transformation against", MsgBoxStyle.Exclamation, "Import BulkPicMe images first")
            Exit Sub
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Resize" Then
            Call CheckHeightResize()
            Call CheckWidthResize()
            ' Without a resize type, nothing is written. With one, a height of 50 becomes "50%" or
            ' "50 px", and width is handled the same way.
            If cmb_3ResizeType.SelectedIndex = -1 Then
                MsgBox("You must select to resize by percentage or pixels", MsgBoxStyle.Exclamation, "Select resize type")
                Exit Sub
            End If
            For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                ' A selected resize type other than "%" or "px" leaves both columns as they were.
                If cmb_3ResizeType.SelectedItem.ToString = "%" Then
                    lvi.SubItems(5).Text = txt_3HeightResize.Text + "%"
                ElseIf cmb_3ResizeType.SelectedItem.ToString = "px" Then
                    lvi.SubItems(5).Text = txt_3HeightResize.Text + " px"
                End If
                If cmb_3ResizeType.SelectedItem.ToString = "%" Then
                    lvi.SubItems(6).Text = txt_3WidthResize.Text + "%"
                ElseIf cmb_3ResizeType.SelectedItem.ToString = "px" Then
                    lvi.SubItems(6).Text = txt_3WidthResize.Text + " px"
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Rotation" Then
            For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                ' The integer is converted to text, so the column reads "90". "Other" copies
                ' txt_3Rotation as typed, and with no button checked the column is left as it was.
                If rbtn_390.Checked = True Then
                    lvi.SubItems(7).Text = 90
                ElseIf rbtn_3180.Checked = True Then
                    lvi.SubItems(7).Text = 180
                ElseIf rbtn_3270.Checked = True Then
                    lvi.SubItems(7).Text = 270
                ElseIf rbtn_3Other.Checked = True Then
                    lvi.SubItems(7).Text = txt_3Rotation.Text
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Flip" Then
            For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                ' With no flip option checked, column 8 keeps its previous text.
                If rbtn_3FlipH.Checked = True Then
                    lvi.SubItems(8).Text = "Horizontal"
                ElseIf rbtn_3FlipV.Checked = True Then
                    lvi.SubItems(8).Text = "Vertical"
                ElseIf rbtn_3FlipB.Checked = True Then
                    lvi.SubItems(8).Text = "Both"
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Colour" Then
            ' Without a selection, only the warning shows and no row changes. "Custom" appends the
            ' typed custom text, while any other entry appends the brightness slider, so a value
            ' of 40 gives the entry's text followed by " 40%".
            If cmb3_Colour.SelectedIndex = -1 Then
                MsgBox("You must select a colour conversion first", MsgBoxStyle.Exclamation, "Select colour conversion")
            ElseIf cmb3_Colour.SelectedItem.ToString = "Custom" Then
                For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                    lvi.SubItems(9).Text = cmb3_Colour.SelectedItem.ToString & " " & txt_CustomColour.Text
                Next
            Else
                For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                    lvi.SubItems(9).Text = cmb3_Colour.SelectedItem.ToString & " " & TrackBar_Brightness.Value & "%"
                Next
            End If
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Output type" Then
            If cmb_3OutputType.SelectedIndex = -1 Then
                MsgBox("You must select an output type first", MsgBoxStyle.Exclamation, "Select output type")
            Else
                For Each lvi As ListViewItem In lstvw_ImageFiles.Items
                    ' "Keep existing" is written as it is, and any other type gets a leading dot;
                    ' both are followed by the quality slider. With quality 90 this gives "Keep
                    ' existing 90%", or ".X 90%" for an entry X.
                    If cmb_3OutputType.SelectedItem.ToString = "Keep existing" Then
                        lvi.SubItems(10).Text = (cmb_3OutputType.SelectedItem.ToString & " " & TrackBar_CustomQuality.Value & "%")
                    Else
                        lvi.SubItems(10).Text = ("." & cmb_3OutputType.SelectedItem.ToString & " " & TrackBar_CustomQuality.Value & "%")
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Works like btn_3All_Click but changes only the selected rows, and stops with a warning when
    ''' no row is selected.
    ''' </summary>
    Private Sub btn_3Selected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3Selected.Click
        If lstvw_ImageFiles.SelectedItems.Count = 0 Then
            MsgBox("You have not selected any item(s).", MsgBoxStyle.Exclamation, "Please select item(s) first")
            Exit Sub
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Resize" Then
            Call CheckHeightResize()
            Call CheckWidthResize()
            ' As in the all-rows handler, the two resize checks run first, and a missing resize
            ' type then leaves every selected row unchanged.
            If cmb_3ResizeType.SelectedIndex = -1 Then
                MsgBox("You must select to resize by percentage or pixels", MsgBoxStyle.Exclamation, "Select resize type")
                Exit Sub
            End If
            For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                If cmb_3ResizeType.SelectedItem.ToString = "%" Then
                    lvi.SubItems(5).Text = txt_3HeightResize.Text + "%"
                ElseIf cmb_3ResizeType.SelectedItem.ToString = "px" Then
                    lvi.SubItems(5).Text = txt_3HeightResize.Text + " px"
                End If
                If cmb_3ResizeType.SelectedItem.ToString = "%" Then
                    lvi.SubItems(6).Text = txt_3WidthResize.Text + "%"
                ElseIf cmb_3ResizeType.SelectedItem.ToString = "px" Then
                    lvi.SubItems(6).Text = txt_3WidthResize.Text + " px"
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Rotation" Then
            For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                ' Rotation, flip, colour and output type below follow the same text rules as in
                ' the all-rows handler, with unchecked options leaving their column untouched.
                If rbtn_390.Checked = True Then
                    lvi.SubItems(7).Text = 90
                ElseIf rbtn_3180.Checked = True Then
                    lvi.SubItems(7).Text = 180
                ElseIf rbtn_3270.Checked = True Then
                    lvi.SubItems(7).Text = 270
                ElseIf rbtn_3Other.Checked = True Then
                    lvi.SubItems(7).Text = txt_3Rotation.Text
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Flip" Then
            For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                If rbtn_3FlipH.Checked = True Then
                    lvi.SubItems(8).Text = "Horizontal"
                ElseIf rbtn_3FlipV.Checked = True Then
                    lvi.SubItems(8).Text = "Vertical"
                ElseIf rbtn_3FlipB.Checked = True Then
                    lvi.SubItems(8).Text = "Both"
                End If
            Next
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Colour" Then
            If cmb3_Colour.SelectedIndex = -1 Then
                MsgBox("You must select a colour conversion first", MsgBoxStyle.Exclamation, "Select colour conversion")
            ElseIf cmb3_Colour.SelectedItem.ToString = "Custom" Then
                For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                    lvi.SubItems(9).Text = cmb3_Colour.SelectedItem.ToString & " " & txt_CustomColour.Text
                Next
            Else
                For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                    lvi.SubItems(9).Text = cmb3_Colour.SelectedItem.ToString & " " & TrackBar_Brightness.Value & "%"
                Next
            End If
        ElseIf tabcontrol_3Options.SelectedTab.Text = "Output type" Then
            If cmb_3OutputType.SelectedIndex = -1 Then
                MsgBox("You must select an output type first", MsgBoxStyle.Exclamation, "Select output type")
            Else
                For Each lvi As ListViewItem In lstvw_ImageFiles.SelectedItems
                    If cmb_3OutputType.SelectedItem.ToString = "Keep existing" Then
                        lvi.SubItems(10).Text = (cmb_3OutputType.SelectedItem.ToString & " " & TrackBar_CustomQuality.Value & "%")
                    Else
                        lvi.SubItems(10).Text = ("." & cmb_3OutputType.SelectedItem.ToString & " " & TrackBar_CustomQuality.Value & "%")
                    End If
                Next
            End If
        End If
    End Sub
#End Region
End Class
