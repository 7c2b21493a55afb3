Imports System.IO

Partial Public Class BulkPicMe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders one picture with the chosen size, rotation, flip and colour filter, then shows it in
    ''' both preview boxes. The extension includes its leading dot, and sizes end in "%" or " px".
    ''' </summary>
    Public Sub BulkPicMePreview(ByRef folder As String, ByRef filename As String, ByRef ext As String, ByVal oheight As String, ByVal owidth As String, ByRef height As String, ByRef width As String, ByRef rotation As String, ByRef flip As String, ByRef colour As String, ByRef outputtype As String)

        Dim curOutputExtension As String
        Dim curOutputFullpath As String
        Dim curOutputQuality As Integer
        Dim bmpSrc As Bitmap
        Dim ms As MemoryStream
        Dim ms2 As MemoryStream

        bmpSrc = BulkPicMeTransform(folder, filename, ext, oheight, owidth, height, width, rotation, flip, colour, outputtype, curOutputExtension, curOutputFullpath, curOutputQuality)

        ' The preview is always encoded as JPEG at the chosen quality, so it shows that
        ' compression even when another format is picked. It is then re-encoded in the output
        ' format below.
        ms = New MemoryStream()
        BulkPicMeEncode(bmpSrc, ms, ".jpg", curOutputQuality)

        picbx_Preview.SizeMode = PictureBoxSizeMode.AutoSize
        picbx_Preview.Image = Image.FromStream(ms)

        ms2 = New MemoryStream
        BulkPicMeEncode(picbx_Preview.Image, ms2, curOutputExtension, curOutputQuality)

        ' A 32-bit copy is shown: Mono doesn't paint 24-bit pictures (such as a decoded JPEG) on
        ' screen, and the copy doesn't need ms2 once that is closed.
        frm_PicPreview.PicPreview.Image = New Bitmap(Image.FromStream(ms2))
        frm_PicPreview.PicPreview.Width = frm_PicPreview.PicPreview.Image.Width
        frm_PicPreview.PicPreview.Height = frm_PicPreview.PicPreview.Image.Height

        ms.Dispose()
        ms2.Dispose()
        bmpSrc.Dispose()

    End Sub

    ''' <summary>
    ''' Writes one picture, made by the same steps as the preview, to the path that the output
    ''' options give and lists it under Converted. A failure is left to the caller.
    ''' </summary>
    Public Sub BulkPicMeSave(ByRef folder As String, ByRef filename As String, ByRef ext As String, ByVal oheight As String, ByVal owidth As String, ByRef height As String, ByRef width As String, ByRef rotation As String, ByRef flip As String, ByRef colour As String, ByRef outputtype As String)

        Dim curOutputExtension As String
        Dim curOutputFullpath As String
        Dim curOutputQuality As Integer
        Dim bmpSrc As Bitmap
        Dim row(3) As String

        bmpSrc = BulkPicMeTransform(folder, filename, ext, oheight, owidth, height, width, rotation, flip, colour, outputtype, curOutputExtension, curOutputFullpath, curOutputQuality)
        Using fs As New FileStream(curOutputFullpath, FileMode.Create)
            BulkPicMeEncode(bmpSrc, fs, curOutputExtension, curOutputQuality)
        End Using
        bmpSrc.Dispose()
        ' Overwrite replaces the source, so a source of another output type is deleted.
        If chkbx_4Overwrite.Checked And curOutputFullpath <> folder & filename & ext Then
            File.Delete(folder & filename & ext)
        End If

        row(0) = Path.GetDirectoryName(curOutputFullpath) & Path.DirectorySeparatorChar
        row(1) = Path.GetFileNameWithoutExtension(curOutputFullpath)
        row(2) = Path.GetExtension(curOutputFullpath)
        row(3) = DateTime.Now
        lstvw6_Converted.Items.Add(New ListViewItem(row))
    End Sub

    ''' <summary>
    ''' The steps that the preview and the saving share: the output path, extension and quality by
    ''' the output options, and the picture rotated, flipped, colour converted and resized.
    ''' </summary>
    Private Function BulkPicMeTransform(ByRef folder As String, ByRef filename As String, ByRef ext As String, ByVal oheight As String, ByVal owidth As String, ByRef height As String, ByRef width As String, ByRef rotation As String, ByRef flip As String, ByRef colour As String, ByRef outputtype As String, ByRef curOutputExtension As String, ByRef curOutputFullpath As String, ByRef curOutputQuality As Integer) As Bitmap

        Dim i As Long
        Dim curSubFolder As String
        Dim curFilenameNA As String
        Dim fs As FileStream

        Dim filenumber As Integer
        Dim fileSuffix As String
        Dim OriginalWidth As Single
        Dim OriginalHeight As Single
        Dim x, y As Single
        Dim destinationPoints As Point()
        Dim bigPic As Bitmap
        Dim bmpSrcVanilla As Bitmap
        Dim g As Graphics
        Dim gBig As Graphics
        Dim bmpSrcFilter As Bitmap
        Dim bmpSrcFlipped As Bitmap
        Dim bmpSrc As Bitmap
        Dim curOutputExt As String

        Dim scale_height As Double
        Dim scale_width As Double
        If outputtype = "" Then
            curOutputQuality = 100
        Else
            ' The quality is the text after the last space with its final character dropped, and
            ' the extension is the text before that space. Example: ".jpg 85%" gives quality 85
            ' and extension ".jpg".
            curOutputQuality = CDbl(Mid(outputtype, InStrRev(outputtype, " ") + 1, Len(outputtype) - InStrRev(outputtype, " ") - 1))
            curOutputExt = Strings.Left(outputtype, InStrRev(outputtype, " ") - 1)
        End If

        ' Overwrite reuses the source folder and file name with no numbering.
        If chkbx_4Overwrite.Checked Then
            curSubFolder = folder
            curFilenameNA = filename
            ' An empty output type leaves curOutputExt unset, which compares equal to "" and keeps
            ' the source extension.
            If curOutputExt = "" Or curOutputExt = "Keep existing" Then
                curOutputFullpath = curSubFolder & curFilenameNA & ext
                curOutputExtension = ext.ToLower
            Else
                curOutputFullpath = curSubFolder & curFilenameNA & curOutputExt
                curOutputExtension = curOutputExt
            End If
        Else
            If chkbx_4KeepExistingFolder.Checked Then
                curSubFolder = folder
            Else
                curSubFolder = txt_4OutputFolder.Text
            End If
            If chkbx_4KeepExistingFilename.Checked Then
                ' Paths are joined by plain concatenation, so the folder must end with a path
                ' separator.
                curFilenameNA = filename & "_BulkPicMe"
            Else
                curFilenameNA = txt_4OutputFilename.Text
            End If

            If curOutputExt = "" Or curOutputExt = "Keep existing" Then
                curOutputExtension = ext.ToLower
            Else
                curOutputExtension = curOutputExt.ToLower
            End If

            ' Numbered names are padded to four digits, starting at " 0001".
            filenumber = 1
            If filenumber < 10 Then
                fileSuffix = "000"
            ElseIf filenumber < 100 Then
                fileSuffix = "00"
            ElseIf filenumber < 1000 Then
                fileSuffix = "0"
            Else
                fileSuffix = ""
            End If
            If chkbx_4KeepExistingFilename.Checked Then

                ' The unnumbered name is tried first. The search for a free numbered name begins
                ' only if that name already exists.
                If Not File.Exists(curSubFolder & curFilenameNA & curOutputExtension) Then
                    curOutputFullpath = curSubFolder & curFilenameNA & curOutputExtension
                Else
                    Do While File.Exists(curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension)
                        filenumber += 1
                        If filenumber < 10 Then
                            fileSuffix = "000"
                        ElseIf filenumber < 100 Then
                            fileSuffix = "00"
                        ElseIf filenumber < 1000 Then
                            fileSuffix = "0"
                        Else
                            fileSuffix = ""
                        End If
                    Loop
                    curOutputFullpath = curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension
                End If
            Else
                ' The padding is recomputed inside the loop below, so 12 becomes " 0012" and 1000
                ' becomes " 1000".
                If Not File.Exists(curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension) Then
                    curOutputFullpath = curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension
                Else
                    Do While File.Exists(curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension)
                        filenumber += 1
                        If filenumber < 10 Then
                            fileSuffix = "000"
                        ElseIf filenumber < 100 Then
                            fileSuffix = "00"
                        ElseIf filenumber < 1000 Then
                            fileSuffix = "0"
                        Else
                            fileSuffix = ""
                        End If
                    Loop
                    curOutputFullpath = curSubFolder & curFilenameNA & " " & fileSuffix & filenumber & curOutputExtension
                End If
            End If
        End If

        If height = "" Then
            scale_height = 1
        Else
            If Strings.Right(height, 1) = "%" Then
                scale_height = CDbl(Strings.Left(height, Len(height) - 1)) / 100
            ElseIf Strings.Right(height, 2) = "px" Then
                ' Three characters are cut here, so pixel sizes carry a space before "px", as in
                ' "600 px". Example: "600 px" against an original of "1200 px" gives 0.5. Any
                ' suffix other than "%" or "px" leaves the scale at 0.
                scale_height = CDbl(Strings.Left(height, Len(height) - 3)) / CDbl(Strings.Left(oheight, Len(oheight) - 3))
            End If
        End If

        If width = "" Then
            scale_width = 1
        Else
            If Strings.Right(width, 1) = "%" Then
                scale_width = CDbl(Strings.Left(width, Len(width) - 1)) / 100
            ElseIf Strings.Right(width, 2) = "px" Then
                scale_width = CDbl(Strings.Left(width, Len(width) - 3)) / CDbl(Strings.Left(owidth, Len(owidth) - 3))
            End If
        End If

        ' The stream stays open until the picture has been drawn onto the new canvas, because a
        ' Bitmap built from a stream needs that stream for its lifetime.
        fs = New FileStream(folder & filename & ext, FileMode.Open, FileAccess.Read)
        bmpSrcVanilla = New Bitmap(fs)

        OriginalWidth = bmpSrcVanilla.Width
        OriginalHeight = bmpSrcVanilla.Height

        Dim pt0, pt1, pt2, pt3 As Point

        'X,Y of the four corners before rotation
        pt0 = New Point(0, 0)
        pt1 = New Point(OriginalWidth, 0)
        pt2 = New Point(0, OriginalHeight)
        pt3 = New Point(OriginalWidth, OriginalHeight)

        destinationPoints = {pt0, pt1, pt2, pt3}

        x = OriginalWidth / 2
        y = OriginalHeight / 2

        'Make X,Y center of the image
        For i = 0 To 3
            destinationPoints(i).X -= x
            destinationPoints(i).Y -= y
        Next

        Dim curAngle As Single, sinus As Single, cosinus As Single

        If rotation = "" Then
            curAngle = 0
        Else
            ' The angle is negated before the formula below, so the net effect is the usual
            ' rotation by the given degrees. Because the y axis points down, a positive value
            ' turns the picture clockwise on screen.
            curAngle = -CSng(rotation) * Math.PI / 180
        End If
        'Convert to radian and calculate sin and cos
        sinus = Math.Sin(curAngle)
        cosinus = Math.Cos(curAngle)

        'Rotate matrix
        For i = 0 To 3
            x = destinationPoints(i).X
            y = destinationPoints(i).Y

            ' Point stores integers, so each rotated corner is rounded, and the canvas can differ
            ' by a pixel from the exact bounding box.
            destinationPoints(i).X = x * cosinus + y * sinus
            destinationPoints(i).Y = -x * sinus + y * cosinus

        Next


        Dim shiftX As Single = destinationPoints(0).X
        Dim shiftY As Single = destinationPoints(0).Y

        For i = 1 To 3
            If shiftX > destinationPoints(i).X Then
                shiftX = destinationPoints(i).X
            End If
            If shiftY > destinationPoints(i).Y Then
                shiftY = destinationPoints(i).Y
            End If
        Next

        For i = 0 To 3
            destinationPoints(i).X -= shiftX
            destinationPoints(i).Y -= shiftY
        Next

        ' The rotation is about the centre, so the most negative corner lies at minus half the
        ' bounding box, and doubling it gives the canvas size. Example: 400x300 at 90 degrees
        ' gives corners at (±150, ±200), a shift of (-150, -200) and a 300x400 canvas.
        bmpSrcFlipped = New Bitmap(CInt(-2 * shiftX), CInt(-2 * shiftY))
        g = Graphics.FromImage(bmpSrcFlipped)
        ' DrawImage with a point array takes exactly three corners, upper-left, upper-right and
        ' lower-left, and infers the fourth. Trimming the array to pt0..pt2 keeps them in that
        ' order.
        ReDim Preserve destinationPoints(2)

        ' The flip comes after the rotation, so it mirrors along the axes of the rotated canvas:
        ' the three corners are mirrored within the canvas before drawing. (Bitmap.RotateFlip
        ' leaves 32-bit bitmaps unflipped under Mono's libgdiplus.)
        For i = 0 To 2
            If flip = "Horizontal" Or flip = "Both" Then
                destinationPoints(i).X = bmpSrcFlipped.Width - destinationPoints(i).X
            End If
            If flip = "Vertical" Or flip = "Both" Then
                destinationPoints(i).Y = bmpSrcFlipped.Height - destinationPoints(i).Y
            End If
        Next
        g.DrawImage(bmpSrcVanilla, destinationPoints)

        bmpSrcFilter = ColourFilter(bmpSrcFlipped, colour)

        ' The scale applies to the rotated canvas, not to the original picture size.
        bigPic = New Bitmap(CInt(bmpSrcFilter.Width * scale_width), CInt(bmpSrcFilter.Height * scale_height))

        gBig = Graphics.FromImage(bigPic)
        gBig.DrawImage(bmpSrcFilter, 0, 0, bigPic.Width + 1, bigPic.Height + 1)
        bmpSrc = New Bitmap(bigPic)

        fs.Close()
        bigPic.Dispose()
        bmpSrcVanilla.Dispose()
        bmpSrcFlipped.Dispose()
        bmpSrcFilter.Dispose()
        gBig.Dispose()
        g.Dispose()
        Return bmpSrc
    End Function

    ''' <summary>
    ''' Draws the picture through the colour conversion that colour names (as the Colour column
    ''' holds it, e.g. "Sepia 75%" or "Custom " and 25 values) into a new bitmap of its size.
    ''' </summary>
    Private Function ColourFilter(ByVal picture As Image, ByVal colour As String) As Bitmap

        Dim matrix As Imaging.ColorMatrix
        Dim brightness As Double
        Dim customColorMatrix() As Double
        Dim matrixCounter As Integer
        Dim curPos As Integer
        Dim tempList As String

        'Colour filter
        If InStr(colour, "%") Then
            ' The filter strength is parsed like the quality: the number after the last space,
            ' with its final character dropped.
            brightness = CDbl(Mid(colour, InStrRev(colour, " ") + 1, Len(colour) - InStrRev(colour, " ") - 1))
            ' This maps a 0-100 value onto an offset from -1 to +1, with 50 as neutral. Example: 0
            ' gives -1, 25 gives -0.5, 75 gives 0.5 and 100 gives 1.
            If brightness = 50 Then
                brightness = 0
            ElseIf brightness < 50 Then
                brightness = -1 * (1 - (0.02 * brightness))
            ElseIf brightness > 50 Then
                brightness = 0.02 * (brightness - 50)
            Else
                brightness = 0
            End If
        Else
            brightness = 0
        End If
        ' Filters are matched by prefix, so the colour text can carry a trailing strength. The
        ' offset shifts red, green and blue, not alpha: darkening made pictures see-through.
        If Strings.Left(colour, Len("Grayscale")) = "Grayscale" Then
            ' The fifth row is added after the weights, so brightness shifts every colour up or
            ' down. The three luma weights sum to 1, so equal R, G and B keep their level.
            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {0.299, 0.299, 0.299, 0, 0}, New Single() {0.587, 0.587, 0.587, 0, 0}, New Single() {0.114, 0.114, 0.114, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {CSng(brightness), CSng(brightness), CSng(brightness), 0, 1}})
        ElseIf Strings.Left(colour, Len("Negative")) = "Negative" Then
            ' Each channel becomes 1 minus itself, then brightness shifts it as for the other
            ' filters.
            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {-1, 0, 0, 0, 0}, New Single() {0, -1, 0, 0, 0}, New Single() {0, 0, -1, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {CSng(1 + brightness), CSng(1 + brightness), CSng(1 + brightness), 0, 1}})
        ElseIf Strings.Left(colour, Len("Black & white")) = "Black & white" Then
            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {0.5, 0.5, 0.5, 0, 0}, New Single() {0.5, 0.5, 0.5, 0, 0}, New Single() {0.5, 0.5, 0.5, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {CSng(brightness), CSng(brightness), CSng(brightness), 0, 1}})
        ElseIf Strings.Left(colour, Len("Sepia")) = "Sepia" Then
            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {0.393, 0.349, 0.272, 0, 0}, New Single() {0.769, 0.686, 0.534, 0, 0}, New Single() {0.189, 0.168, 0.131, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {CSng(brightness), CSng(brightness), CSng(brightness), 0, 0}})
        ElseIf Strings.Left(colour, Len("Custom")) = "Custom" Then
            ReDim customColorMatrix(24)
            ' Values are separated by a comma and one further character, such as ", ", and fill
            ' the 5x5 matrix row by row. The 25th value is taken from whatever text remains.
            ' Example: "1, 2" yields 1, then parsing continues from "2". Where the text holds
            ' fewer values, the last one ends the text and the rest of the matrix stays 0.
            tempList = Replace(colour, "Custom ", "")
            Do While tempList.Length <> 0
                curPos = 1
                On Error Resume Next
                Do While Not (Mid(tempList, curPos, 1) = "," Or matrixCounter = 24 Or curPos > tempList.Length)

                    curPos += 1
                Loop
                If Not matrixCounter = 24 Then
                    customColorMatrix(matrixCounter) = CDbl(Strings.Left(tempList, curPos - 1))
                    tempList = Mid(tempList, curPos + 2)
                    matrixCounter += 1
                Else
                    customColorMatrix(matrixCounter) = CDbl(tempList)
                    Exit Do
                End If
            Loop
            ' A value that does not parse stays 0; errors after the values are raised again.
            On Error GoTo 0

            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {customColorMatrix(0), customColorMatrix(1), customColorMatrix(2), customColorMatrix(3), customColorMatrix(4)}, New Single() {customColorMatrix(5), customColorMatrix(6), customColorMatrix(7), customColorMatrix(8), customColorMatrix(9)}, New Single() {customColorMatrix(10), customColorMatrix(11), customColorMatrix(12), customColorMatrix(13), customColorMatrix(14)}, New Single() {customColorMatrix(15), customColorMatrix(16), customColorMatrix(17), customColorMatrix(18), customColorMatrix(19)}, New Single() {customColorMatrix(20), customColorMatrix(21), customColorMatrix(22), customColorMatrix(23), customColorMatrix(24)}})
        Else
            matrix = New Imaging.ColorMatrix(New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {CSng(brightness), CSng(brightness), CSng(brightness), 0, 1}})
        End If
        Return DrawColorMatrix(picture, matrix)
    End Function

    ''' <summary>
    ''' Draws the picture through the colour matrix into a new 32-bit bitmap of its size, as
    ''' DrawImage with ImageAttributes.SetColorMatrix does on Windows: each pixel, as a row
    ''' [R, G, B, A, 1] of values from 0 to 1, is multiplied by the matrix and each result is
    ''' clamped to 0..1. Mono's libgdiplus wraps a result below 0 round as a byte (-8 becomes 248),
    ''' so a darker colour turned bright there.
    ''' </summary>
    Friend Shared Function DrawColorMatrix(ByVal img As Image, ByVal matrix As Imaging.ColorMatrix) As Bitmap
        Dim bmp As New Bitmap(img)
        Dim data As Imaging.BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format32bppArgb)
        Dim pixels(data.Stride * data.Height - 1) As Byte
        Dim m(4, 3) As Single
        Dim channel(3) As Single
        ' Each pixel's bytes are blue, green, red and alpha: these are the places of R, G, B and A.
        Dim offset() As Integer = {2, 1, 0, 3}
        Dim result As Single
        Dim i, r, c As Integer

        For r = 0 To 4
            For c = 0 To 3
                m(r, c) = matrix(r, c)
            Next
        Next
        Runtime.InteropServices.Marshal.Copy(data.Scan0, pixels, 0, pixels.Length)
        For i = 0 To pixels.Length - 4 Step 4
            For c = 0 To 3
                channel(c) = pixels(i + offset(c)) / 255.0F
            Next
            For c = 0 To 3
                result = m(4, c)
                For r = 0 To 3
                    result += channel(r) * m(r, c)
                Next
                pixels(i + offset(c)) = CByte(Math.Max(0.0F, Math.Min(1.0F, result)) * 255)
            Next
        Next
        Runtime.InteropServices.Marshal.Copy(pixels, 0, data.Scan0, pixels.Length)
        bmp.UnlockBits(data)
        Return bmp
    End Function

    ''' <summary>
    ''' Encodes the picture into the stream in the type of the output extension, with the quality
    ''' as the encoder's Quality parameter.
    ''' </summary>
    Private Sub BulkPicMeEncode(ByVal img As Image, ByVal stream As Stream, ByVal curOutputExtension As String, ByVal curOutputQuality As Integer)

        Dim format As Imaging.ImageFormat
        Dim imgCodec As System.Drawing.Imaging.ImageCodecInfo
        Dim imgEncoder As System.Drawing.Imaging.Encoder
        Dim myEncoderParameter As System.Drawing.Imaging.EncoderParameter
        Dim myEncoderParameters As System.Drawing.Imaging.EncoderParameters

        ' Only these lowercase extensions, each with its leading dot, are matched.
        If curOutputExtension = ".jpg" Or curOutputExtension = ".jpeg" Then
            format = System.Drawing.Imaging.ImageFormat.Jpeg
        ElseIf curOutputExtension = ".bmp" Then
            format = System.Drawing.Imaging.ImageFormat.Bmp
        ElseIf curOutputExtension = ".emf" Then
            format = System.Drawing.Imaging.ImageFormat.Emf
        ElseIf curOutputExtension = ".exif" Then
            format = System.Drawing.Imaging.ImageFormat.Exif
        ElseIf curOutputExtension = ".gif" Then
            format = System.Drawing.Imaging.ImageFormat.Gif
        ElseIf curOutputExtension = ".ico" Then
            format = System.Drawing.Imaging.ImageFormat.Icon
        ElseIf curOutputExtension = ".png" Then
            format = System.Drawing.Imaging.ImageFormat.Png
        ElseIf curOutputExtension = ".tiff" Then
            format = System.Drawing.Imaging.ImageFormat.Tiff
        ElseIf curOutputExtension = ".wmf" Then
            format = System.Drawing.Imaging.ImageFormat.Wmf
        End If
        ' Where the runtime has no encoder for the type (Mono has none for emf, exif, ico or wmf),
        ' the PNG encoder is used, as .NET Framework's own Image.Save does.
        imgCodec = GetEncoder(format)
        If imgCodec Is Nothing Then
            imgCodec = GetEncoder(Imaging.ImageFormat.Png)
        End If
        imgEncoder = Drawing.Imaging.Encoder.Quality
        myEncoderParameters = New Drawing.Imaging.EncoderParameters(1)
        myEncoderParameter = New Drawing.Imaging.EncoderParameter(imgEncoder, curOutputQuality)
        myEncoderParameters.Param(0) = myEncoderParameter
        img.Save(stream, imgCodec, myEncoderParameters)
    End Sub

    ''' <summary>
    ''' The installed encoder for the format, or Nothing where the runtime has none.
    ''' </summary>
    Private Function GetEncoder(ByVal format As Imaging.ImageFormat) As Imaging.ImageCodecInfo
        For Each codec As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageEncoders()
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next
        Return Nothing
    End Function

End Class
