Imports System.Reflection

' The windows share Mono's one display connection: the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's windows as a user would, on the test's own thread: the main window is
''' the program's default instance, events are raised through the controls, and the modal
''' windows that the program opens are answered in turn.
''' </summary>
Friend Module UI

    Friend ReadOnly Property Forms As Global.BulkPicMe.My.MyProject.MyForms
        Get
            Return Global.BulkPicMe.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>A new main window, shown, in place of any earlier one of this thread.</summary>
    Friend Function MainWindow() As Global.BulkPicMe.BulkPicMe
        Forms.BulkPicMeColorMatrix = Nothing
        Forms.frm_PicPreview = Nothing
        Forms.BulkPicMe = Nothing
        Forms.BulkPicMe.Show()
        Application.DoEvents()
        Return Forms.BulkPicMe
    End Function

    ''' <summary>Raises the control's event as the control itself does.</summary>
    Friend Sub Fire(ByVal target As Control, ByVal eventName As String, Optional ByVal args As EventArgs = Nothing)
        Dim raise As MethodInfo = target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Try
            raise.Invoke(target, New Object() {If(args, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    Friend Sub Click(ByVal target As Control)
        Fire(target, "Click")
    End Sub

    ''' <summary>
    ''' Runs action and answers each modal window that it opens with the next of replies, or with
    ''' Yes or OK past their end. Returns the captions of those windows in order.
    ''' </summary>
    Friend Function Answering(ByVal action As Action, ByVal ParamArray replies() As Action(Of Form)) As List(Of String)
        Dim captions As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   For Each modal As Form In Application.OpenForms.Cast(Of Form)().Where(Function(w) w.Modal AndAlso Not answered.Contains(w)).ToList()
                                       answered.Add(modal)
                                       captions.Add(modal.Text)
                                       If captions.Count <= replies.Length Then
                                           replies(captions.Count - 1)(modal)
                                       ElseIf Not Press(modal, "Yes") Then
                                           Press(modal, "OK")
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return captions
    End Function

    ''' <summary>Presses the button of the window that bears the text; False where none does.</summary>
    Friend Function Press(ByVal window As Form, ByVal text As String) As Boolean
        Dim button As Button = All(window).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = text)
        If button Is Nothing Then Return False
        button.PerformClick()
        Return True
    End Function

    ''' <summary>A reply that types the file names into a file dialog and opens them.</summary>
    Friend Function OpenFiles(ByVal ParamArray paths() As String) As Action(Of Form)
        Return Sub(dialog)
                   All(dialog).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = String.Join(" ", paths.Select(Function(p) """" & p & """"))
                   Press(dialog, "Open")
               End Sub
    End Function

    Private Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    ''' <summary>Drops the files and folders on the picture list and closes its messages.</summary>
    Friend Function Drop(ByVal window As Global.BulkPicMe.BulkPicMe, ByVal ParamArray paths() As String) As List(Of String)
        Dim data As New DataObject(DataFormats.FileDrop, paths)
        Return Answering(Sub() Fire(window.lstvw_ImageFiles, "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.All)))
    End Function

    ''' <summary>Applies the options of the tab to all pictures, as "Apply to all" does.</summary>
    Friend Function ApplyToAll(ByVal window As Global.BulkPicMe.BulkPicMe, ByVal tab As TabPage) As List(Of String)
        window.tabcontrol_3Options.SelectedTab = tab
        Return Answering(Sub() Click(window.btn_3All))
    End Function

    Friend Function Cells(ByVal item As ListViewItem) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>A new empty folder for a test's pictures.</summary>
    Friend Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "bulkpicme-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>
    ''' Writes a picture of width x height in colour, whose top-left quarter is blue so that
    ''' rotation and flip show, in the format that the extension names.
    ''' </summary>
    Friend Function Picture(ByVal filePath As String, ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As String
        Using bitmap As New Bitmap(width, height)
            Using g As Graphics = Graphics.FromImage(bitmap)
                g.Clear(colour)
                g.FillRectangle(Brushes.Blue, 0, 0, width \ 2, height \ 2)
            End Using
            Dim format As Imaging.ImageFormat = Imaging.ImageFormat.Png
            Select Case Path.GetExtension(filePath).ToLower()
                Case ".jpg", ".jpeg" : format = Imaging.ImageFormat.Jpeg
                Case ".bmp" : format = Imaging.ImageFormat.Bmp
                Case ".gif" : format = Imaging.ImageFormat.Gif
            End Select
            bitmap.Save(filePath, format)
        End Using
        Return filePath
    End Function

    Friend Function PixelAt(ByVal filePath As String, ByVal x As Integer, ByVal y As Integer) As Color
        Using bitmap As New Bitmap(filePath)
            Return bitmap.GetPixel(x, y)
        End Using
    End Function

End Module
