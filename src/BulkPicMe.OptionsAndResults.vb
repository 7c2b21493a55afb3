Option Explicit On
Option Infer Off

Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

    ' Output options & preview
    Private Sub chkbx_4Overwrite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbx_4Overwrite.CheckedChanged
        ' A ticked overwrite box disables the folder and filename choices because they do not apply.
        grpbx_4OutputOptions.Enabled = Not chkbx_4Overwrite.Checked
    End Sub

    Private Sub btn_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Preview.Click
        If lstvw_ImageFiles.SelectedItems.Count = 0 Then
            MsgBox("You have not selected a BulkPicMe image to preview", MsgBoxStyle.Exclamation, "Nothing to preview")
            Exit Sub
        End If
        Dim lvi As ListViewItem = lstvw_ImageFiles.SelectedItems(0)
        Try
            BulkPicMePreview(lvi.SubItems(0).Text, lvi.SubItems(1).Text, lvi.SubItems(2).Text, lvi.SubItems(3).Text, lvi.SubItems(4).Text, lvi.SubItems(5).Text, _
                             lvi.SubItems(6).Text, lvi.SubItems(7).Text, lvi.SubItems(8).Text, lvi.SubItems(9).Text, lvi.SubItems(10).Text)
            frm_PicPreview.Show()
        Catch ex As Exception
            MsgBox("There was an error when trying to preview BulkPicMe image.", MsgBoxStyle.Exclamation, "Preview error")
        End Try
    End Sub

    'Colour tab
    Private Sub cmb3_Colour_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb3_Colour.SelectedIndexChanged
        ' -1 hides every colour option, "Custom" shows only the matrix text box, and any other
        ' choice shows the brightness controls.
        If cmb3_Colour.SelectedIndex = -1 Then
            lbl_CustomBrightness.Visible = False
            TrackBar_Brightness.Visible = False
            lbl_brightness.Visible = False
            PictureBox_CustomSample.Visible = False
            btn_LoadSample.Visible = False
            txt_CustomColour.Visible = False
        Else
            ' This relies on the list item text being exactly "Custom".
            If cmb3_Colour.SelectedItem.ToString = "Custom" Then
                lbl_CustomBrightness.Visible = False
                TrackBar_Brightness.Visible = False
                lbl_brightness.Visible = False
                PictureBox_CustomSample.Visible = False
                btn_LoadSample.Visible = False
                txt_CustomColour.Visible = True
                ' btn_OpenTransformation_Click unticks chkbx_OpenCustomColour around its own change
                ' of the index, so loading favourites doesn't open the window.
                If chkbx_OpenCustomColour.Checked Then
                    BulkPicMeColorMatrix.Show()
                End If
            Else
                lbl_CustomBrightness.Visible = True
                TrackBar_Brightness.Visible = True
                lbl_brightness.Visible = True
                PictureBox_CustomSample.Visible = True
                btn_LoadSample.Visible = True
                txt_CustomColour.Visible = False
                SetBrightnessSample()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the current sample through the chosen conversion with the slider's brightness into
    ''' PictureBox_CustomSample, by the code that converts the pictures. PictureBox_TempSample
    ''' holds the unmodified sample and is never drawn on, so effects never stack. With no
    ''' conversion or with Custom the sample is hidden and is drawn unchanged.
    ''' </summary>
    Private Sub SetBrightnessSample()
        Dim colour As String = ""
        If cmb3_Colour.SelectedIndex <> -1 Then
            If cmb3_Colour.SelectedItem.ToString <> "Custom" Then
                colour = cmb3_Colour.SelectedItem.ToString & " " & TrackBar_Brightness.Value & "%"
            End If
        End If
        PictureBox_CustomSample.Image = ColourFilter(PictureBox_TempSample.Image, colour)
    End Sub

    Private Sub TrackBar_Brightness_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Brightness.Scroll
        lbl_brightness.Text = CStr(TrackBar_Brightness.Value) & "%"
        SetBrightnessSample()
    End Sub

    Private Sub btn_LoadSample_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LoadSample.Click
        If lstvw_ImageFiles.SelectedItems.Count = 0 Then
            MsgBox("You have not selected a BulkPicMe image to load as sample", MsgBoxStyle.Exclamation, "Nothing to load")
            Exit Sub
        End If
        Dim lvi As ListViewItem = lstvw_ImageFiles.SelectedItems(0)
        Try
            Dim img_orig As Image = Image.FromFile(lvi.SubItems(0).Text & lvi.SubItems(1).Text & lvi.SubItems(2).Text)
            ' The sample is a 64 by 64 copy, as in the custom colour window, and becomes the new
            ' unmodified sample.
            PictureBox_TempSample.Image = img_orig.GetThumbnailImage(64, 64, Nothing, Nothing)
            img_orig.Dispose()
            SetBrightnessSample()
        Catch ex As Exception
            MsgBox("There was an error when trying to load BulkPicMe image as sample.", MsgBoxStyle.Exclamation, "Load error")
        End Try
    End Sub

    'Output type tab
    Private Sub TrackBar_CustomQuality_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_CustomQuality.Scroll
        lbl_Quality.Text = CStr(TrackBar_CustomQuality.Value) & "%"
    End Sub

    ' Results
    Private Sub btn_ViewConvertedImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ViewConvertedImage.Click
        If lstvw6_Converted.SelectedItems.Count = 0 Then
            MsgBox("You have not selected a converted BulkPicMe image to view", MsgBoxStyle.Exclamation, "Nothing to view")
            Exit Sub
        End If
        ' The row holds the folder with its trailing separator, the file name and the extension.
        OpenWithSystem(lstvw6_Converted.SelectedItems(0).SubItems(0).Text & lstvw6_Converted.SelectedItems(0).SubItems(1).Text & lstvw6_Converted.SelectedItems(0).SubItems(2).Text)
    End Sub

    Private Sub btn_ViewConvertedFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ViewConvertedFolder.Click
        If lstvw6_Converted.SelectedItems.Count = 0 Then
            MsgBox("You have not selected a converted BulkPicMe image to view", MsgBoxStyle.Exclamation, "Nothing to view")
            Exit Sub
        End If
        OpenWithSystem(lstvw6_Converted.SelectedItems(0).SubItems(0).Text)
    End Sub

    ''' <summary>
    ''' Opens the file, folder or web address with the system's handler. Mono's Process.Start
    ''' doesn't hand a file or an address on to xdg-open, so on Unix xdg-open is started itself.
    ''' </summary>
    Private Sub OpenWithSystem(ByVal target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & target & """")
        Else
            Process.Start(target)
        End If
    End Sub

    Private Sub btn_ClearResults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearResults.Click
        lstvw6_Converted.Items.Clear()
        lstvw_6Errors.Items.Clear()
        tbpg6_Converted.Text = "Converted"
        tbpg6_Error.Text = "Errors"
    End Sub

End Class
