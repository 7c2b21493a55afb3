' Runs a batch conversion over every row of lstvw_ImageFiles when Start is clicked, passing each
' row's eleven column texts to BulkPicMeSave and recording failures in lstvw_6Errors. Before the
' loop, the click handler checks the imported list and the output folder, then calls
' CheckTransformation so chkbx_transformation reflects the current rows and keep options. During
' the loop, lbl_Status.Text is shared state: its "Cancel" or "Pause" value is read between rows
' and reset to "Status" afterwards. The progress label, progress bar and the Pause and Cancel
' buttons are shown for the run and hidden at its end.
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

#Region "Saving"
    Private Sub btn_5Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5Start.Click
        Dim errorRow(10) As String
        Dim errorItem As ListViewItem

        ' An empty list stops here, so the loop below never runs on zero rows.
        If lstvw_ImageFiles.Items.Count = 0 Then
            MsgBox("You have not imported any BulkPicMe images yet.", _
                   MsgBoxStyle.Exclamation, _
                   "Import BulkPicMe images first")
            Return
        End If

        ' A blank output folder only matters when the existing folder is not kept; with that box
        ' ticked, empty text passes.
        If Not chkbx_4KeepExistingFolder.Checked And txt_4OutputFolder.Text = "" Then
            MsgBox("You have selected to not keep existing folder. Please specify where to save new " & _
                   "BulkPicMe images to before continuing", _
                   MsgBoxStyle.Exclamation, _
                   "Please specify output folder")
            Return
        End If

        ' This must run before the test below, because chkbx_transformation is only recomputed
        ' here from the current rows and options.
        Call CheckTransformation()

        If Not chkbx_transformation.Checked Then
            MsgBox("You have not set any transformation options so there is nothing to do", _
                   MsgBoxStyle.Exclamation, _
                   "Set transformation options")
            Return
        End If

        '-----------------------------------------------------------------------------------------------------------------------------------------
        'Start BulkPicMe 
        '-----------------------------------------------------------------------------------------------------------------------------------------
        lbl_Status.Text = "Status"
        lbl_5Progress.Visible = True
        ProgressBar_5.Visible = True
        ProgressBar_5.Value = 0
        Dim percent As Double = 100 / (lstvw_ImageFiles.Items.Count - 1)

        btn_Cancel.Visible = True
        btn_Pause.Visible = True
        ' Start stays disabled while the batch runs, so a second click cannot start it again.
        btn_5Start.Enabled = False

        For Each lvi As ListViewItem In lstvw_ImageFiles.Items
            ' DoEvents lets pending UI events run between rows, and this is the only point where a
            ' change of lbl_Status.Text to Cancel or Pause is noticed.
            Application.DoEvents()
            If lbl_Status.Text = "Cancel" Then
                If MsgBox("Are you sure you wish to cancel BulkPicMe converting?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Cancel?") = MsgBoxResult.Yes Then
                    lbl_5Progress.Visible = False
                    ProgressBar_5.Visible = False
                    ' lvi.Index is the zero-based position of the row not yet processed, so it
                    ' equals the number of rows already handled: cancelling before the third row
                    ' reports "2 of N".
                    MsgBox("BulkPicMe converted " & lvi.Index & " of " & lstvw_ImageFiles.Items.Count & " images", _
                           MsgBoxStyle.Information, _
                           "BulkPicMe conversion cancelled")
                    tbpg6_Converted.Text = "Converted (" & lstvw6_Converted.Items.Count & ")"
                    tbpg6_Error.Text = "Errors (" & lstvw_6Errors.Items.Count & ")"
                    btn_Cancel.Visible = False
                    btn_Pause.Visible = False
                    lbl_Status.Text = "Status"
                    btn_5Start.Enabled = True
                    Return
                Else
                    ' Answering No clears the flag and goes on with the current row.
                    lbl_Status.Text = "Status"
                End If
            ElseIf lbl_Status.Text = "Pause" Then
                MsgBox("BulkPicMe paused, press OK to continue", MsgBoxStyle.Information, "BulkPicMe paused")
                lbl_Status.Text = "Status"
            End If
            lbl_5Progress.Text = "BulkPicMe converting " & (lvi.Index + 1) & " of " & lstvw_ImageFiles.Items.Count
            Me.Refresh()

            ' A row with columns 5 to 10 all empty and both keep options ticked would be written
            ' unchanged, so it is listed as an error instead of saved, and the progress bar is not
            ' advanced for it.
            If lvi.SubItems(5).Text = "" And lvi.SubItems(6).Text = "" And lvi.SubItems(7).Text = "" And
            lvi.SubItems(8).Text = "" And lvi.SubItems(9).Text = "" And lvi.SubItems(10).Text = "" And
            chkbx_4KeepExistingFilename.Checked And chkbx_4KeepExistingFolder.Checked Then
                lstvw_6Errors.Items.Add(lvi.SubItems(0).Text & lvi.SubItems(1).Text & lvi.SubItems(2).Text)
            Else
                Try
                    ' Any exception from the save is caught for that row alone, so one failing
                    ' picture adds an error row and the loop moves on.
                    Call BulkPicMeSave(lvi.SubItems(0).Text, lvi.SubItems(1).Text, lvi.SubItems(2).Text, lvi.SubItems(3).Text, _
                                       lvi.SubItems(4).Text, lvi.SubItems(5).Text, lvi.SubItems(6).Text, lvi.SubItems(7).Text, _
                                       lvi.SubItems(8).Text, lvi.SubItems(9).Text, lvi.SubItems(10).Text)
                Catch ex As Exception
                    ' The error entry joins the first three columns as its first column and puts
                    ' the current time in its second.
                    errorRow(0) = lvi.SubItems(0).Text & lvi.SubItems(1).Text & lvi.SubItems(2).Text
                    errorRow(1) = DateTime.Now
                    errorItem = New ListViewItem(errorRow)
                    lstvw_6Errors.Items.Add(errorItem)
                End Try
                ' Progress is the share of rows done: with 4 rows, finishing index 1 gives (100 /
                ' 4) * 2 = 50.
                ProgressBar_5.Value = (100 / lstvw_ImageFiles.Items.Count) * (lvi.Index + 1)
                Me.Refresh()
            End If
        Next

        lbl_5Progress.Visible = False
        ProgressBar_5.Visible = False
        MsgBox("BulkPicMe completed successfully!", MsgBoxStyle.Information, "Complete")
        ' The tab captions show the final counts of both result lists.
        tbpg6_Converted.Text = "Converted (" & lstvw6_Converted.Items.Count & ")"
        tbpg6_Error.Text = "Errors (" & lstvw_6Errors.Items.Count & ")"
        btn_Pause.Visible = False
        btn_Cancel.Visible = False
        lbl_Status.Text = "Status"
        btn_5Start.Enabled = True
    End Sub

    ''' <summary>
    ''' Ticks chkbx_transformation when there is something to do: a picture with a setting in one of
    ''' columns 5 to 10, or output to a new folder or a new file name. Unticks it otherwise.
    ''' </summary>
    Private Sub CheckTransformation()
        ' This starts true only when a new folder or a new file name is chosen; with both keep
        ' boxes ticked it stays false until a row has a setting.
        chkbx_transformation.Checked = Not (chkbx_4KeepExistingFolder.Checked And chkbx_4KeepExistingFilename.Checked)
        For Each lvi As ListViewItem In lstvw_ImageFiles.Items
            ' Each row must have at least eleven subitems, since columns 5 to 10 are read by
            ' index.
            For column As Integer = 5 To 10
                If lvi.SubItems(column).Text <> "" Then
                    chkbx_transformation.Checked = True
                End If
            Next
        Next
    End Sub
#End Region

End Class
