Namespace My

    Partial Friend Class MyApplication

        ' The main window is the default instance, so the forms that reach "BulkPicMe" through it
        ' reach the running window.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BulkPicMe.BulkPicMe
        End Sub

        ' The compiler's Main passes this to Application.SetCompatibleTextRenderingDefault. Under
        ' Mono a label drawn with TextRenderer (False) sizes the bold "?" help labels too short and
        ' draws no text in them; GDI+ text (True, Mono's own default) shows it.
        Protected Shared Shadows ReadOnly Property UseCompatibleTextRendering() As Boolean
            Get
                Return True
            End Get
        End Property

    End Class

End Namespace
