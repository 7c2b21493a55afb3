' Saves one favourite set of image transformation options into the application settings and loads
' it back into the form's controls, and checks that the resize and rotation boxes hold numbers
' before focus leaves them. Saving reads each option from its control, saves the settings after
' each one and gathers the names of any that failed into a single message. Loading writes the
' stored values back into the controls and reports success or failure only as a whole. Rotation
' and flip are stored as text chosen from radio buttons, and list choices are stored as their
' selected index.
Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

    Private Sub btn_SaveTransformation_Click(sender As System.Object, e As System.EventArgs) Handles btn_SaveTransformation.Click
        ' With On Error Resume Next, a failing assignment or Save does not stop the handler. Each
        ' block checks Err.Number and then resets it, so the next option's check starts clean.
        On Error Resume Next
        ' anyerr starts as Nothing, which VB compares as equal to "", so the test at the end
        ' reports success when nothing was added.
        Dim anyerr As String
        My.Settings.ResizeHeight = txt_3HeightResize.Text 'save settings
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "resize height, "
            Err.Number = 0
        End If
        My.Settings.ResizeWidth = txt_3WidthResize.Text
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "resize width, "
            Err.Number = 0
        End If
        ' With no item chosen, SelectedIndex is -1 and that value is stored. Loading it back into
        ' SelectedIndex clears the list's selection.
        My.Settings.ResizeType = cmb_3ResizeType.SelectedIndex
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "resize type, "
            Err.Number = 0
        End If
        ' Rotation is stored as the exact text "90", "180" or "270", otherwise as whatever the
        ' rotation box holds. The load handler matches these same strings.
        If rbtn_390.Checked = True Then
            My.Settings.Rotation = "90"
        ElseIf rbtn_3180.Checked = True Then
            My.Settings.Rotation = "180"
        ElseIf rbtn_3270.Checked = True Then
            My.Settings.Rotation = "270"
        Else
            My.Settings.Rotation = txt_3Rotation.Text
        End If
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "rotation, "
            Err.Number = 0
        End If
        ' Whenever neither the horizontal nor the vertical button is checked, "Both" is stored.
        If rbtn_3FlipH.Checked = True Then
            My.Settings.Flip = "Horizontal"
        ElseIf rbtn_3FlipV.Checked = True Then
            My.Settings.Flip = "Vertical"
        Else
            My.Settings.Flip = "Both"
        End If
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "flip, "
            Err.Number = 0
        End If
        My.Settings.ConvertColour = cmb3_Colour.SelectedIndex
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "colour conversion, "
            Err.Number = 0
        End If
        My.Settings.CustomBrightness = TrackBar_Brightness.Value
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "custom brightness, "
            Err.Number = 0
        End If
        My.Settings.ColorMatrix = txt_CustomColour.Text
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "custom colormatrix, "
            Err.Number = 0
        End If
        My.Settings.Output = cmb_3OutputType.SelectedIndex
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "convert output, "
            Err.Number = 0
        End If
        My.Settings.OutputQuality = TrackBar_CustomQuality.Value
        My.Settings.Save()
        If Err.Number <> 0 Then
            anyerr = anyerr & "quality, "
            Err.Number = 0
        End If

        If anyerr = "" Then
            MsgBox("Transformation options saved as favourite successfully", MsgBoxStyle.Information, "Save successful")
        Else
            ' Every failure name ends in ", ", so cutting the last two characters drops the
            ' trailing separator. For example, "flip, quality, " becomes "flip, quality".
            MsgBox("There was one or more errors when saving your transformation options: " & Strings.Left(anyerr, Len(anyerr) - 2), MsgBoxStyle.Exclamation, "Save error")
        End If
    End Sub

    Private Sub btn_OpenTransformation_Click(sender As System.Object, e As System.EventArgs) Handles btn_OpenTransformation.Click
        ' Failures are not itemised here. An error that is not cleared leaves Err.Number nonzero,
        ' so the check at the end shows one combined error message.
        On Error Resume Next
        txt_3HeightResize.Text = My.Settings.ResizeHeight
        txt_3WidthResize.Text = My.Settings.ResizeWidth
        ' An out-of-range stored index makes this assignment raise an error, which is skipped and
        ' counted as a load error.
        cmb_3ResizeType.SelectedIndex = My.Settings.ResizeType
        ' A stored rotation other than the three fixed strings selects the Other button and puts
        ' the value into the enabled box. The fixed values clear and disable that box.
        If My.Settings.Rotation = "90" Then
            rbtn_390.Checked = True
            txt_3Rotation.Text = Nothing
            txt_3Rotation.Enabled = False
        ElseIf My.Settings.Rotation = "180" Then
            rbtn_3180.Checked = True
            txt_3Rotation.Text = Nothing
            txt_3Rotation.Enabled = False
        ElseIf My.Settings.Rotation = "270" Then
            rbtn_3270.Checked = True
            txt_3Rotation.Text = Nothing
            txt_3Rotation.Enabled = False
        Else
            rbtn_3Other.Checked = True
            txt_3Rotation.Enabled = True
            txt_3Rotation.Text = My.Settings.Rotation
        End If
        ' Any other flip text, including an empty one, selects Both, which matches what the save
        ' handler writes.
        If My.Settings.Flip = "Horizontal" Then
            rbtn_3FlipH.Checked = True
        ElseIf My.Settings.Flip = "Vertical" Then
            rbtn_3FlipV.Checked = True
        Else
            rbtn_3FlipB.Checked = True
        End If
        ' Setting the index runs cmb3_Colour_SelectedIndexChanged, which shows the colour options
        ' for it; unticking chkbx_OpenCustomColour keeps it from opening the custom colour window.
        chkbx_OpenCustomColour.Checked = False
        cmb3_Colour.SelectedIndex = My.Settings.ConvertColour
        ' The checkbox is ticked again after loading, whatever state it had before.
        chkbx_OpenCustomColour.Checked = True
        TrackBar_Brightness.Value = My.Settings.CustomBrightness
        lbl_brightness.Text = CStr(TrackBar_Brightness.Value) & "%"
        SetBrightnessSample()
        txt_CustomColour.Text = My.Settings.ColorMatrix
        cmb_3OutputType.SelectedIndex = My.Settings.Output
        TrackBar_CustomQuality.Value = My.Settings.OutputQuality
        lbl_Quality.Text = CStr(TrackBar_CustomQuality.Value) & "%"
        If Err.Number = 0 Then
            MsgBox("Favourite transformation option loaded successfully", MsgBoxStyle.Information, "Load successful")
        Else
            MsgBox("There was one or more errors when loading your transformation options", MsgBoxStyle.Exclamation, "Load error")
        End If
    End Sub

    ''' <summary>
    ''' Checks the width and the height box. Cancelling keeps focus in the box until the text
    ''' passes IsNumeric, which also accepts decimals and negatives.
    ''' </summary>
    Private Sub txt_3WidthResize_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txt_3WidthResize.Validating, txt_3HeightResize.Validating
        ' sender is typed Object, so .Text is resolved at run time. This is what lets one handler
        ' check both the width box and the height box.
        If sender.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
        ElseIf IsNumeric(sender.Text) = False Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
        End If
    End Sub


    Private Sub txt_3Rotation_TextChanged(sender As System.Object, e As System.EventArgs) Handles txt_3Rotation.TextChanged

    End Sub

    ''' <summary>
    ''' This applies the same check as the resize boxes but reads the rotation box directly. Text
    ''' such as "45" or "-12.5" passes, and anything else keeps focus in the box.
    ''' </summary>
    Private Sub txt_3Rotation_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txt_3Rotation.Validating
        If txt_3Rotation.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
        ElseIf IsNumeric(txt_3Rotation.Text) = False Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
        End If
    End Sub
End Class
