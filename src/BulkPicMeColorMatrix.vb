' Lets the user build a five-by-five GDI+ colour matrix in 25 text boxes, preview it on a small
' thumbnail, and hand it back to the BulkPicMe form as text. Every way of changing the matrix ends
' in SetColourSample: box edits, built-in and saved presets, the brightness slider, choosing an
' image, and reset. SetColourSample turns the boxes into a ColorMatrix, passes it with
' PictureBox_Original's image to BulkPicMe.DrawColorMatrix, and shows the result in
' PictureBox_Sample. The per-box Validating handlers record in chkbx_Valid whether the last redraw
' succeeded, and btn_Set_Click checks that tick before writing the matrix into
' BulkPicMe.txt_CustomColour. Three custom presets are stored in application settings as
' comma-separated strings, written by SavePreset_Click and parsed back when chosen in cmb_Presets.
Option Explicit On


Imports System.Drawing.Imaging

''' <summary>
''' A form, since it handles its own Load and FormClosing events. It reaches into the default
''' instance of BulkPicMe in three places: the list view of files for the image list,
''' DrawColorMatrix for the preview, and txt_CustomColour for the result.
''' </summary>
Public Class BulkPicMeColorMatrix

    ''' <summary>
    ''' Runs on every close, including the window's close box and the Me.Close calls in
    ''' btn_Set_Click and CancelCustom. So BulkPicMe's custom colour box is shown again whichever
    ''' way the form is left, even when nothing was written to it.
    ''' </summary>
    Private Sub BulkPicMeColorMatrix_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BulkPicMe.txt_CustomColour.Visible = True
    End Sub
    ''' <summary>
    ''' Fills the image list afresh from BulkPicMe's list view, in the list view's order. It then
    ''' draws a first preview from whatever image PictureBox_Original already holds and whatever
    ''' numbers the boxes already contain.
    ''' </summary>
    Private Sub BulkPicMeColorMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Populate combobox with items
        cmb_images.Items.Clear()
        ' item is Object, so SubItems is bound at run time, which needs Option Strict Off. The
        ' three columns are joined with nothing between them and later passed to Image.FromFile,
        ' so together they must form the full path of the file.
        Dim item As Object
        For Each item In BulkPicMe.lstvw_ImageFiles.Items
            cmb_images.Items.Add(item.SubItems(0).Text & item.SubItems(1).Text & item.SubItems(2).Text)
        Next

        ' Set the colour sample for the original image
        SetColourSample()

    End Sub
    ''' <summary>
    ''' Reads all 25 boxes at the moment of the call and rebuilds the matrix. The picture it draws
    ''' from is PictureBox_Original, and it assigns only PictureBox_Sample, so each call starts from
    ''' the source image rather than from the previous sample. It does not touch chkbx_Valid. The
    ''' Validating handlers and the image-selection handler call it inside Try. The preset, slider,
    ''' reset, cancel and Set paths call it directly.
    ''' </summary>
    Private Sub SetColourSample()
        ' Set colour effect on sample
        Dim bmTemp As Bitmap
        ' A new matrix is built on each call, so nothing from an earlier preview is carried over.
        Dim cm As ColorMatrix

        ' Build ColorMatrix
        ' GDI+ multiplies each colour, as a row [R, G, B, A, 1], by this matrix. The first letter
        ' of each box name picks the row and the second picks the column, both in the order Red,
        ' Green, Blue, Alpha, Base shown by the labels. So row r, column c says how much input
        ' channel r adds to output channel c, and the Base row adds a fixed offset. Channels run
        ' from 0 to 1 and results are clamped. Example: identity with ea at 0.2 turns a red of 0.5
        ' into 0.7. Text that cannot be converted makes CType throw here, and the exception goes
        ' to the caller.
        cm = New ColorMatrix(New Single()() _
            {New Single() {CType(aa.Text, Single), CType(ab.Text, Single), CType(ac.Text, Single), CType(ad.Text, Single), CType(ae.Text, Single)}, _
             New Single() {CType(ba.Text, Single), CType(bb.Text, Single), CType(bc.Text, Single), CType(bd.Text, Single), CType(be.Text, Single)}, _
             New Single() {CType(ca.Text, Single), CType(cb.Text, Single), CType(cc.Text, Single), CType(cd.Text, Single), CType(ce.Text, Single)}, _
             New Single() {CType(da.Text, Single), CType(db.Text, Single), CType(dc.Text, Single), CType(dd.Text, Single), CType(de.Text, Single)}, _
             New Single() {CType(ea.Text, Single), CType(eb.Text, Single), CType(ec.Text, Single), CType(ed.Text, Single), CType(ee.Text, Single)}})

        ' Generate image, by the drawing that the conversion uses
        bmTemp = BulkPicMe.DrawColorMatrix(PictureBox_Original.Image, cm)

        ' Show copy
        PictureBox_Sample.Image = bmTemp
    End Sub
    ''' <summary>
    ''' Loads the chosen file as the new preview source and redraws the sample with the current
    ''' boxes.
    ''' </summary>
    Private Sub cmb_images_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_images.SelectedIndexChanged
        ' SelectedIndex is -1 when the selection is cleared, and then there is no item to read.
        If cmb_images.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' A blank entry appears when all three list view columns of a row were empty.
        If cmb_images.SelectedItem.ToString = "" Then
            MsgBox("You have not selected a BulkPicMe image to load as sample", MsgBoxStyle.Exclamation, "Nothing to load")
            Exit Sub
        End If

        Try
            Dim bm As Image = Nothing
            Dim img_orig As Image = Nothing
            ' FromFile keeps the file open until the Image is disposed, which is why img_orig is
            ' disposed below.
            img_orig = Image.FromFile(cmb_images.SelectedItem.ToString)
            ' The thumbnail is exactly 64 by 64 whatever the source's proportions, so every
            ' preview drawing works on the same small image.
            bm = img_orig.GetThumbnailImage(64, 64, Nothing, Nothing)

            ' Both boxes get the same thumbnail. PictureBox_Original is the source that
            ' SetColourSample reads, and PictureBox_Sample is replaced at once by
            ' SetColourSample's result.
            PictureBox_Sample.Image = bm
            PictureBox_Original.Image = bm
            ' The thumbnail is a separate Image, so it stays usable after the full-size image is
            ' disposed and its file released.
            img_orig.Dispose()
            SetColourSample()

        Catch ex As Exception
            ' Reached both when the file cannot be opened and when SetColourSample fails on the
            ' current box text; both show the same load message. In the second case the two
            ' picture boxes already hold the new thumbnail.
            MsgBox("There was an error when trying to load BulkPicMe image as sample.", MsgBoxStyle.Exclamation, "Load error")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Runs when focus leaves the box for row Red, column Red, the share of input red kept in
    ''' output red. For example, 0.5 turns a red of 0.8 into 0.4. Empty or non-numeric text shows a
    ''' message and sets e.Cancel, which keeps focus in the box and skips the redraw, so the sample
    ''' still shows the last accepted matrix. On success the preview is redrawn and chkbx_Valid is
    ''' ticked. Any exception from building or drawing clears the tick, and btn_Set_Click reads it.
    ''' </summary>
    Private Sub aa_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles aa.Validating
        If aa.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(aa.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks as aa_Validating, for row Red, column Green: how much input red adds to output
    ''' green. With 0.5 here and identity elsewhere, red 0.8 and green 0.2 give green 0.6.
    ''' </summary>
    Private Sub ab_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ab.Validating
        If ab.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ab.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Red, column Blue: input red added into output blue. With 0.3 here, a
    ''' pure red pixel gains a blue of 0.3.
    ''' </summary>
    Private Sub ac_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ac.Validating
        If ac.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ac.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Red, column Alpha: input red added into output alpha. With dd at 0 and
    ''' 0.5 here, a red of 0.6 yields an alpha of 0.3.
    ''' </summary>
    Private Sub ad_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ad.Validating
        If ad.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ad.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the fifth entry of the Red row. Every built-in preset leaves it at 0.
    ''' </summary>
    Private Sub ae_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ae.Validating
        If ae.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ae.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Green, column Red: input green added into output red. Grayscale puts
    ''' 0.587 here.
    ''' </summary>
    Private Sub ba_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ba.Validating
        If ba.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ba.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Green, column Green: the share of input green kept in output green. The
    ''' Negative preset sets -1.
    ''' </summary>
    Private Sub bb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles bb.Validating
        If bb.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(bb.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Green, column Blue: input green added into output blue. Sepia uses
    ''' 0.534.
    ''' </summary>
    Private Sub bc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles bc.Validating
        If bc.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(bc.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Green, column Alpha: input green added into output alpha. Every
    ''' built-in preset sets 0.
    ''' </summary>
    Private Sub bd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles bd.Validating
        If bd.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(bd.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the fifth entry of the Green row. It is 0 in every built-in preset.
    ''' </summary>
    Private Sub be_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles be.Validating
        If be.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(be.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Blue, column Red: input blue added into output red. Sepia uses 0.189.
    ''' </summary>
    Private Sub ca_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ca.Validating
        If ca.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ca.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Blue, column Green: input blue added into output green. Grayscale puts
    ''' 0.114 here.
    ''' </summary>
    Private Sub cb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cb.Validating
        If cb.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(cb.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Blue, column Blue: the share of input blue kept in output blue. A value
    ''' of 2 doubles blue, so 0.4 becomes 0.8 and 0.6 clamps to 1.
    ''' </summary>
    Private Sub cc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cc.Validating
        If cc.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(cc.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Blue, column Alpha: input blue added into output alpha.
    ''' </summary>
    Private Sub cd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cd.Validating
        If cd.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(cd.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the fifth entry of the Blue row. It is 0 in every built-in preset.
    ''' </summary>
    Private Sub ce_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ce.Validating
        If ce.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ce.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Alpha, column Red: input alpha added into output red. With 0.5 here, an
    ''' opaque black pixel gets a red of 0.5.
    ''' </summary>
    Private Sub da_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles da.Validating
        If da.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(da.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Alpha, column Green: input alpha added into output green.
    ''' </summary>
    Private Sub db_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles db.Validating
        If db.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(db.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Alpha, column Blue: input alpha added into output blue.
    ''' </summary>
    Private Sub dc_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dc.Validating
        If dc.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(dc.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for row Alpha, column Alpha: the share of opacity kept. Every built-in preset
    ''' sets 1, and 0.5 turns a fully opaque pixel half transparent.
    ''' </summary>
    Private Sub dd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles dd.Validating
        If dd.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(dd.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the fifth entry of the Alpha row. It is 0 in every built-in preset.
    ''' </summary>
    Private Sub de_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles de.Validating
        If de.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(de.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the Base row's red offset. A later move of the brightness slider overwrites
    ''' it.
    ''' </summary>
    Private Sub ea_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ea.Validating
        If ea.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ea.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the Base row's green offset. The brightness slider writes the same value
    ''' here as into ea.
    ''' </summary>
    Private Sub eb_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles eb.Validating
        If eb.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(eb.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the Base row's blue offset. The brightness slider also overwrites this one.
    ''' </summary>
    Private Sub ec_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ec.Validating
        If ec.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ec.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the Base row's alpha offset. The brightness slider resets it to 0.
    ''' </summary>
    Private Sub ed_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ed.Validating
        If ed.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ed.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Same checks, for the last Base row entry. Every built-in preset and every slider move set it
    ''' to 1.
    ''' </summary>
    Private Sub ee_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ee.Validating
        If ee.Text = "" Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        If Not IsNumeric(ee.Text) Then
            MsgBox("You have not entered a valid number", MsgBoxStyle.Exclamation, "Not valid number")
            e.Cancel = True
            Exit Sub
        End If
        Try
            SetColourSample()
            chkbx_Valid.Checked = True
        Catch ex As Exception
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
            chkbx_Valid.Checked = False
        End Try
    End Sub
    ''' <summary>
    ''' Matches the chosen item's text against fixed strings, so an item renamed in the designer
    ''' must be renamed here too; text that matches no branch changes nothing. Each branch writes
    ''' all 25 boxes, shows or hides SavePreset, centres the slider and redraws.
    ''' </summary>
    Private Sub cmb_Presets_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Presets.SelectedIndexChanged
        If cmb_Presets.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' Every output channel gets 0.299 R + 0.587 G + 0.114 B, so red, green and blue come out
        ' equal and the pixel is grey. For example, pure green (0, 1, 0) becomes a grey of 0.587.
        If cmb_Presets.SelectedItem.ToString = "Grayscale" Then
            aa.Text = CType(0.299, String)
            ab.Text = CType(0.299, String)
            ac.Text = CType(0.299, String)
            ad.Text = CType(0.0, String)
            ae.Text = CType(0.0, String)
            ba.Text = CType(0.587, String)
            bb.Text = CType(0.587, String)
            bc.Text = CType(0.587, String)
            bd.Text = CType(0, String)
            be.Text = CType(0, String)
            ca.Text = CType(0.114, String)
            cb.Text = CType(0.114, String)
            cc.Text = CType(0.114, String)
            cd.Text = CType(0, String)
            ce.Text = CType(0, String)
            da.Text = CType(0, String)
            db.Text = CType(0, String)
            dc.Text = CType(0, String)
            dd.Text = CType(1, String)
            de.Text = CType(0, String)
            ea.Text = CType(0, String)
            eb.Text = CType(0, String)
            ec.Text = CType(0, String)
            ed.Text = CType(0, String)
            ee.Text = CType(1, String)
            ' SavePreset only writes to the three custom slots, so it is hidden for built-in
            ' presets.
            SavePreset.Visible = False
            ' Setting Value in code raises no Scroll event, so the Base row just written is kept,
            ' and the slider is centred to match its zero offset. Text set in code raises no
            ' Validating event either, so chkbx_Valid keeps whatever the last edit left.
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Negative" Then
            ' Each channel becomes 1 minus itself: the -1 diagonal and a Base row of 1.
            aa.Text = CType(-1, String)
            ab.Text = CType(0, String)
            ac.Text = CType(0, String)
            ad.Text = CType(0, String)
            ae.Text = CType(0, String)
            ba.Text = CType(0, String)
            bb.Text = CType(-1, String)
            bc.Text = CType(0, String)
            bd.Text = CType(0, String)
            be.Text = CType(0, String)
            ca.Text = CType(0, String)
            cb.Text = CType(0, String)
            cc.Text = CType(-1, String)
            cd.Text = CType(0, String)
            ce.Text = CType(0, String)
            da.Text = CType(0, String)
            db.Text = CType(0, String)
            dc.Text = CType(0, String)
            dd.Text = CType(1, String)
            de.Text = CType(0, String)
            ea.Text = CType(1, String)
            eb.Text = CType(1, String)
            ec.Text = CType(1, String)
            ed.Text = CType(0, String)
            ee.Text = CType(1, String)
            SavePreset.Visible = False
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Black & white" Then
            aa.Text = CType(0.5, String)
            ab.Text = CType(0.5, String)
            ac.Text = CType(0.5, String)
            ad.Text = CType(0.0, String)
            ae.Text = CType(0.0, String)
            ba.Text = CType(0.5, String)
            bb.Text = CType(0.5, String)
            bc.Text = CType(0.5, String)
            bd.Text = CType(0, String)
            be.Text = CType(0, String)
            ca.Text = CType(0.5, String)
            cb.Text = CType(0.5, String)
            cc.Text = CType(0.5, String)
            cd.Text = CType(0, String)
            ce.Text = CType(0, String)
            da.Text = CType(0, String)
            db.Text = CType(0, String)
            dc.Text = CType(0, String)
            dd.Text = CType(1, String)
            de.Text = CType(0, String)
            ea.Text = CType(0, String)
            eb.Text = CType(0, String)
            ec.Text = CType(0, String)
            ed.Text = CType(0, String)
            ee.Text = CType(1, String)
            SavePreset.Visible = False
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Sepia" Then
            aa.Text = CType(0.393, String)
            ab.Text = CType(0.349, String)
            ac.Text = CType(0.272, String)
            ad.Text = CType(0.0, String)
            ae.Text = CType(0.0, String)
            ba.Text = CType(0.769, String)
            bb.Text = CType(0.686, String)
            bc.Text = CType(0.534, String)
            bd.Text = CType(0, String)
            be.Text = CType(0, String)
            ca.Text = CType(0.189, String)
            cb.Text = CType(0.168, String)
            cc.Text = CType(0.131, String)
            cd.Text = CType(0, String)
            ce.Text = CType(0, String)
            da.Text = CType(0, String)
            db.Text = CType(0, String)
            dc.Text = CType(0, String)
            dd.Text = CType(1, String)
            de.Text = CType(0, String)
            ea.Text = CType(0, String)
            eb.Text = CType(0, String)
            ec.Text = CType(0, String)
            ed.Text = CType(0, String)
            ee.Text = CType(1, String)
            SavePreset.Visible = False
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Standard" Then
            aa.Text = CType(1.0, String)
            ab.Text = CType(0, String)
            ac.Text = CType(0, String)
            ad.Text = CType(0.0, String)
            ae.Text = CType(0.0, String)
            ba.Text = CType(0, String)
            bb.Text = CType(1, String)
            bc.Text = CType(0, String)
            bd.Text = CType(0, String)
            be.Text = CType(0, String)
            ca.Text = CType(0, String)
            cb.Text = CType(0, String)
            cc.Text = CType(1, String)
            cd.Text = CType(0, String)
            ce.Text = CType(0, String)
            da.Text = CType(0, String)
            db.Text = CType(0, String)
            dc.Text = CType(0, String)
            dd.Text = CType(1, String)
            de.Text = CType(0, String)
            ea.Text = CType(0, String)
            eb.Text = CType(0, String)
            ec.Text = CType(0, String)
            ed.Text = CType(0, String)
            ee.Text = CType(1, String)
            SavePreset.Visible = False
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Custom 1" Then
            ' Holds the 25 parsed values in row order, aa first and ee last. A Double array starts
            ' at zero, so any slot the parse does not reach shows 0.
            Dim CustomArray(0 To 24) As Double
            Dim StoredString As String = My.Settings.CustomColorMatrix1()
            Dim CurrentCount As Integer = 0
            Dim PositionCount As Integer = 0
            ' Peels one number off the front of the stored text on each pass. For "1, 0.5, ..."
            ' the first pass takes "1" and leaves "0.5, ...". If the stored text is empty, the
            ' loop body never runs and every box gets 0.
            Do Until StoredString.Length = 0
                PositionCount = 1
                ' Once this has run, a runtime error anywhere later in this handler moves on to
                ' the next statement, including an error raised inside SetColourSample below. A
                ' number that will not convert leaves its slot at 0, and parsing continues.
                On Error Resume Next
                ' Scans for the next comma. When the 25th value is reached, CurrentCount is 24 and
                ' the test holds at once, so no scan is made for it.
                Do Until (Mid(StoredString, PositionCount, 1) = "," Or CurrentCount = 24)
                    PositionCount += 1
                Loop
                If Not CurrentCount = 24 Then
                    ' Left takes the characters before the comma: with the comma at position 2,
                    ' that is one character.
                    CustomArray(CurrentCount) = CType(Strings.Left(StoredString, PositionCount - 1), Double)
                    ' Starting two past the comma skips the comma and the single space that
                    ' SavePreset_Click writes after it. Any other separator would put extra
                    ' characters in front of the next number.
                    StoredString = Mid(StoredString, PositionCount + 2, StoredString.Length - PositionCount)
                    CurrentCount += 1
                Else
                    ' The 25th value takes the whole remaining text, which carries no trailing
                    ' comma.
                    CustomArray(CurrentCount) = CType(StoredString, Double)
                    Exit Do
                End If
            Loop
            aa.Text = CType(CustomArray(0), String)
            ab.Text = CType(CustomArray(1), String)
            ac.Text = CType(CustomArray(2), String)
            ad.Text = CType(CustomArray(3), String)
            ae.Text = CType(CustomArray(4), String)
            ba.Text = CType(CustomArray(5), String)
            bb.Text = CType(CustomArray(6), String)
            bc.Text = CType(CustomArray(7), String)
            bd.Text = CType(CustomArray(8), String)
            be.Text = CType(CustomArray(9), String)
            ca.Text = CType(CustomArray(10), String)
            cb.Text = CType(CustomArray(11), String)
            cc.Text = CType(CustomArray(12), String)
            cd.Text = CType(CustomArray(13), String)
            ce.Text = CType(CustomArray(14), String)
            da.Text = CType(CustomArray(15), String)
            db.Text = CType(CustomArray(16), String)
            dc.Text = CType(CustomArray(17), String)
            dd.Text = CType(CustomArray(18), String)
            de.Text = CType(CustomArray(19), String)
            ea.Text = CType(CustomArray(20), String)
            eb.Text = CType(CustomArray(21), String)
            ec.Text = CType(CustomArray(22), String)
            ed.Text = CType(CustomArray(23), String)
            ee.Text = CType(CustomArray(24), String)
            ' Custom presets can be edited and written back, so the save button is shown.
            SavePreset.Visible = True
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Custom 2" Then
            Dim CustomArray(0 To 24) As Double
            Dim StoredString As String = My.Settings.CustomColorMatrix2()
            Dim CurrentCount As Integer = 0
            Dim PositionCount As Integer = 0
            Do Until StoredString.Length = 0
                PositionCount = 1
                On Error Resume Next
                Do Until (Mid(StoredString, PositionCount, 1) = "," Or CurrentCount = 24)
                    PositionCount += 1
                Loop
                If Not CurrentCount = 24 Then
                    CustomArray(CurrentCount) = CType(Strings.Left(StoredString, PositionCount - 1), Double)
                    StoredString = Mid(StoredString, PositionCount + 2, StoredString.Length - PositionCount)
                    CurrentCount += 1
                Else
                    CustomArray(CurrentCount) = CType(StoredString, Double)
                    Exit Do
                End If
            Loop
            aa.Text = CType(CustomArray(0), String)
            ab.Text = CType(CustomArray(1), String)
            ac.Text = CType(CustomArray(2), String)
            ad.Text = CType(CustomArray(3), String)
            ae.Text = CType(CustomArray(4), String)
            ba.Text = CType(CustomArray(5), String)
            bb.Text = CType(CustomArray(6), String)
            bc.Text = CType(CustomArray(7), String)
            bd.Text = CType(CustomArray(8), String)
            be.Text = CType(CustomArray(9), String)
            ca.Text = CType(CustomArray(10), String)
            cb.Text = CType(CustomArray(11), String)
            cc.Text = CType(CustomArray(12), String)
            cd.Text = CType(CustomArray(13), String)
            ce.Text = CType(CustomArray(14), String)
            da.Text = CType(CustomArray(15), String)
            db.Text = CType(CustomArray(16), String)
            dc.Text = CType(CustomArray(17), String)
            dd.Text = CType(CustomArray(18), String)
            de.Text = CType(CustomArray(19), String)
            ea.Text = CType(CustomArray(20), String)
            eb.Text = CType(CustomArray(21), String)
            ec.Text = CType(CustomArray(22), String)
            ed.Text = CType(CustomArray(23), String)
            ee.Text = CType(CustomArray(24), String)
            SavePreset.Visible = True
            TrackBar_Brightness.Value = 50
            SetColourSample()
        ElseIf cmb_Presets.SelectedItem.ToString = "Custom 3" Then
            Dim CustomArray(0 To 24) As Double
            Dim StoredString As String = My.Settings.CustomColorMatrix3()
            Dim CurrentCount As Integer = 0
            Dim PositionCount As Integer = 0
            Do Until StoredString.Length = 0
                PositionCount = 1
                On Error Resume Next
                Do Until (Mid(StoredString, PositionCount, 1) = "," Or CurrentCount = 24)
                    PositionCount += 1
                Loop
                If Not CurrentCount = 24 Then
                    CustomArray(CurrentCount) = CType(Strings.Left(StoredString, PositionCount - 1), Double)
                    StoredString = Mid(StoredString, PositionCount + 2, StoredString.Length - PositionCount)
                    CurrentCount += 1
                Else
                    CustomArray(CurrentCount) = CType(StoredString, Double)
                    Exit Do
                End If
            Loop

            aa.Text = CType(CustomArray(0), String)
            ab.Text = CType(CustomArray(1), String)
            ac.Text = CType(CustomArray(2), String)
            ad.Text = CType(CustomArray(3), String)
            ae.Text = CType(CustomArray(4), String)
            ba.Text = CType(CustomArray(5), String)
            bb.Text = CType(CustomArray(6), String)
            bc.Text = CType(CustomArray(7), String)
            bd.Text = CType(CustomArray(8), String)
            be.Text = CType(CustomArray(9), String)
            ca.Text = CType(CustomArray(10), String)
            cb.Text = CType(CustomArray(11), String)
            cc.Text = CType(CustomArray(12), String)
            cd.Text = CType(CustomArray(13), String)
            ce.Text = CType(CustomArray(14), String)
            da.Text = CType(CustomArray(15), String)
            db.Text = CType(CustomArray(16), String)
            dc.Text = CType(CustomArray(17), String)
            dd.Text = CType(CustomArray(18), String)
            de.Text = CType(CustomArray(19), String)
            ea.Text = CType(CustomArray(20), String)
            eb.Text = CType(CustomArray(21), String)
            ec.Text = CType(CustomArray(22), String)
            ed.Text = CType(CustomArray(23), String)
            ee.Text = CType(CustomArray(24), String)
            SavePreset.Visible = True
            TrackBar_Brightness.Value = 50
            SetColourSample()
        End If
    End Sub
    ''' <summary>
    ''' Moving the slider sets a brightness offset in the Base row and redraws the preview.
    ''' </summary>
    Private Sub TrackBar_Brightness_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar_Brightness.Scroll

        ' The label shows the slider's raw position, not the offset derived from it.
        lbl_brightness.Text = CStr(TrackBar_Brightness.Value) & "%"

        Dim brightness As Double = TrackBar_Brightness.Value

        ' Each step away from 50 moves the offset by 0.02. For example, 25 gives -(1 - 0.5) =
        ' -0.5, 0 gives -1, 75 gives 0.02 × 25 = 0.5, and 50 gives no change.
        If brightness = 50 Then
            brightness = 0.0
        ElseIf brightness < 50 Then
            brightness = (1.0 - 0.02 * brightness) * -1.0
        ElseIf brightness > 50 Then
            brightness = 0.02 * (brightness - 50.0)
        Else : brightness = 0.0
        End If

        ' The offset goes into the Base row, which adds a fixed amount to red, green and blue; alpha
        ' gets none, so a darker picture doesn't turn see-through, and ee is kept at 1. This
        ' overwrites any Base row values typed by hand or loaded from a preset.
        ea.Text = CType(brightness, String)
        eb.Text = CType(brightness, String)
        ec.Text = CType(brightness, String)
        ed.Text = CType(0, String)
        ee.Text = CType(1, String)

        SetColourSample()
    End Sub
    ''' <summary>
    ''' Redraws once more, then trusts chkbx_Valid, which only the Validating handlers set.
    ''' </summary>
    Private Sub btn_Set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Set.Click
        SetColourSample()
        ' The tick reflects the last box edit, not this redraw, because SetColourSample does not
        ' set it.
        If chkbx_Valid.Checked = True Then

            ' Five lines of five values, each value followed by ", ". Lines two to five therefore
            ' start after a trailing comma and space. Identity gives "1, 0, 0, 0, 0, " as its
            ' first line.
            BulkPicMe.txt_CustomColour.Text = aa.Text & ", " & _
                ab.Text & ", " & _
                ac.Text & ", " & _
                ad.Text & ", " & _
                ae.Text & ", " & Environment.NewLine & _
                ba.Text & ", " & _
                bb.Text & ", " & _
                bc.Text & ", " & _
                bd.Text & ", " & _
                be.Text & ", " & Environment.NewLine & _
                ca.Text & ", " & _
                cb.Text & ", " & _
                cc.Text & ", " & _
                cd.Text & ", " & _
                ce.Text & ", " & Environment.NewLine & _
                da.Text & ", " & _
                db.Text & ", " & _
                dc.Text & ", " & _
                dd.Text & ", " & _
                de.Text & ", " & Environment.NewLine & _
                ea.Text & ", " & _
                eb.Text & ", " & _
                ec.Text & ", " & _
                ed.Text & ", " & _
                ee.Text

            ' Shown here as well as in the FormClosing handler, so it is visible before the close
            ' begins.
            BulkPicMe.txt_CustomColour.Visible = True
            Me.Close()

        Else
            MsgBox("There was an error with your custom colour, please try again", MsgBoxStyle.Exclamation, "Custom colour error")
        End If
    End Sub
    ''' <summary>
    ''' Cancel does more than close; see CancelCustom.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        CancelCustom()
    End Sub
    ''' <summary>
    ''' Puts the identity matrix in the boxes, redraws, writes identity into
    ''' BulkPicMe.txt_CustomColour and closes. Leaving by Cancel therefore hands back the identity
    ''' matrix rather than keeping the text that was there before.
    ''' </summary>
    Private Sub CancelCustom()
        ' Reset the values to the original values - standard normal
        aa.Text = CType(1.0, String)
        ab.Text = CType(0, String)
        ac.Text = CType(0, String)
        ad.Text = CType(0.0, String)
        ae.Text = CType(0.0, String)
        ba.Text = CType(0, String)
        bb.Text = CType(1, String)
        bc.Text = CType(0, String)
        bd.Text = CType(0, String)
        be.Text = CType(0, String)
        ca.Text = CType(0, String)
        cb.Text = CType(0, String)
        cc.Text = CType(1, String)
        cd.Text = CType(0, String)
        ce.Text = CType(0, String)
        da.Text = CType(0, String)
        db.Text = CType(0, String)
        dc.Text = CType(0, String)
        dd.Text = CType(1, String)
        de.Text = CType(0, String)
        ea.Text = CType(0, String)
        eb.Text = CType(0, String)
        ec.Text = CType(0, String)
        ed.Text = CType(0, String)
        ee.Text = CType(1, String)
        ' The redraw runs outside any Try, before the text is written and the form closes.
        SetColourSample()

        ' Same five-row layout as btn_Set_Click, which the conversion reads as 25 values.
        BulkPicMe.txt_CustomColour.Text = aa.Text & ", " & _
            ab.Text & ", " & _
            ac.Text & ", " & _
            ad.Text & ", " & _
            ae.Text & ", " & Environment.NewLine & _
            ba.Text & ", " & _
            bb.Text & ", " & _
            bc.Text & ", " & _
            bd.Text & ", " & _
            be.Text & ", " & Environment.NewLine & _
            ca.Text & ", " & _
            cb.Text & ", " & _
            cc.Text & ", " & _
            cd.Text & ", " & _
            ce.Text & ", " & Environment.NewLine & _
            da.Text & ", " & _
            db.Text & ", " & _
            dc.Text & ", " & _
            dd.Text & ", " & _
            de.Text & ", " & Environment.NewLine & _
            ea.Text & ", " & _
            eb.Text & ", " & _
            ec.Text & ", " & _
            ed.Text & ", " & _
            ee.Text
        ' Made visible before Me.Close, as in btn_Set_Click.
        BulkPicMe.txt_CustomColour.Visible = True


        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the editor to its starting state without writing to BulkPicMe or closing. The boxes
    ''' go back to identity, no preset is selected, the slider is centred and the source picture is
    ''' restored.
    ''' </summary>
    Private Sub btn_Reset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        aa.Text = CType(1.0, String)
        ab.Text = CType(0, String)
        ac.Text = CType(0, String)
        ad.Text = CType(0, String)
        ae.Text = CType(0, String)
        ba.Text = CType(0, String)
        bb.Text = CType(1, String)
        bc.Text = CType(0, String)
        bd.Text = CType(0, String)
        be.Text = CType(0, String)
        ca.Text = CType(0, String)
        cb.Text = CType(0, String)
        cc.Text = CType(1, String)
        cd.Text = CType(0, String)
        ce.Text = CType(0, String)
        da.Text = CType(0, String)
        db.Text = CType(0, String)
        dc.Text = CType(0, String)
        dd.Text = CType(1, String)
        de.Text = CType(0, String)
        ea.Text = CType(0, String)
        eb.Text = CType(0, String)
        ec.Text = CType(0, String)
        ed.Text = CType(0, String)
        ee.Text = CType(1, String)

        ' Clearing the selection raises SelectedIndexChanged, which returns at its -1 check, so
        ' the identity values just written are kept.
        cmb_Presets.SelectedIndex = -1
        ' Centred to match the zero offsets just written; no Scroll event is raised.
        TrackBar_Brightness.Value = 50

        ' Undoes any image chosen in cmb_images by copying back whatever PictureBox_SampleOriginal
        ' holds.
        PictureBox_Original.Image = PictureBox_SampleOriginal.Image
        SetColourSample()
    End Sub
    ''' <summary>
    ''' Writes the current boxes to the settings slot of whichever custom preset is selected. With a
    ''' built-in preset or none selected, nothing is saved.
    ''' </summary>
    Private Sub SavePreset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SavePreset.Click
        If cmb_Presets.SelectedIndex = -1 Then
            Exit Sub
        End If
        If cmb_Presets.SelectedItem.ToString = "Custom 1" Then
            Try
                ' One line of 25 values in row order, each pair separated by exactly ", " with no
                ' line breaks. That is the layout the Custom branches of
                ' cmb_Presets_SelectedIndexChanged parse, and it differs from the five-line text
                ' sent to BulkPicMe.
                My.Settings.CustomColorMatrix1 = aa.Text & ", " & _
                    ab.Text & ", " & _
                    ac.Text & ", " & _
                    ad.Text & ", " & _
                    ae.Text & ", " & _
                    ba.Text & ", " & _
                    bb.Text & ", " & _
                    bc.Text & ", " & _
                    bd.Text & ", " & _
                    be.Text & ", " & _
                    ca.Text & ", " & _
                    cb.Text & ", " & _
                    cc.Text & ", " & _
                    cd.Text & ", " & _
                    ce.Text & ", " & _
                    da.Text & ", " & _
                    db.Text & ", " & _
                    dc.Text & ", " & _
                    dd.Text & ", " & _
                    de.Text & ", " & _
                    ea.Text & ", " & _
                    eb.Text & ", " & _
                    ec.Text & ", " & _
                    ed.Text & ", " & _
                    ee.Text

                ' Save persists the user settings across runs. Without it, the new value would
                ' only last until the application exits.
                My.Settings.Save()
                MsgBox("Custom preset 1 saved successfully", MsgBoxStyle.Information, "Custom preset 1 saved")
            Catch ex As Exception
                MsgBox("An error occured when trying to save preset", MsgBoxStyle.Information, "Error")
            End Try
        ElseIf cmb_Presets.SelectedItem.ToString = "Custom 2" Then
            Try
                ' Same layout as Custom 1, stored in CustomColorMatrix2.
                My.Settings.CustomColorMatrix2 = aa.Text & ", " & _
                    ab.Text & ", " & _
                    ac.Text & ", " & _
                    ad.Text & ", " & _
                    ae.Text & ", " & _
                    ba.Text & ", " & _
                    bb.Text & ", " & _
                    bc.Text & ", " & _
                    bd.Text & ", " & _
                    be.Text & ", " & _
                    ca.Text & ", " & _
                    cb.Text & ", " & _
                    cc.Text & ", " & _
                    cd.Text & ", " & _
                    ce.Text & ", " & _
                    da.Text & ", " & _
                    db.Text & ", " & _
                    dc.Text & ", " & _
                    dd.Text & ", " & _
                    de.Text & ", " & _
                    ea.Text & ", " & _
                    eb.Text & ", " & _
                    ec.Text & ", " & _
                    ed.Text & ", " & _
                    ee.Text
                My.Settings.Save()
                MsgBox("Custom preset 2 saved successfully", MsgBoxStyle.Information, "Custom preset 2 saved")
            Catch ex As Exception
                MsgBox("An error occured when trying to save preset", MsgBoxStyle.Information, "Error")
            End Try
        ElseIf cmb_Presets.SelectedItem.ToString = "Custom 3" Then
            Try
                ' Same layout as Custom 1, stored in CustomColorMatrix3.
                My.Settings.CustomColorMatrix3 = aa.Text & ", " & _
                    ab.Text & ", " & _
                    ac.Text & ", " & _
                    ad.Text & ", " & _
                    ae.Text & ", " & _
                    ba.Text & ", " & _
                    bb.Text & ", " & _
                    bc.Text & ", " & _
                    bd.Text & ", " & _
                    be.Text & ", " & _
                    ca.Text & ", " & _
                    cb.Text & ", " & _
                    cc.Text & ", " & _
                    cd.Text & ", " & _
                    ce.Text & ", " & _
                    da.Text & ", " & _
                    db.Text & ", " & _
                    dc.Text & ", " & _
                    dd.Text & ", " & _
                    de.Text & ", " & _
                    ea.Text & ", " & _
                    eb.Text & ", " & _
                    ec.Text & ", " & _
                    ed.Text & ", " & _
                    ee.Text
                My.Settings.Save()
                MsgBox("Custom preset 3 saved successfully", MsgBoxStyle.Information, "Custom preset 3 saved")
            Catch ex As Exception
                MsgBox("An error occured when trying to save preset", MsgBoxStyle.Information, "Error")
            End Try
        End If
    End Sub
End Class
