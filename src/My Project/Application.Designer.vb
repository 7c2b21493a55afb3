Namespace My

    Partial Friend Class MyApplication

        ' The main window is the default instance, so the forms that reach "BulkPicMe" through it
        ' reach the running window.
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.BulkPicMe.BulkPicMe
        End Sub

    End Class

End Namespace
