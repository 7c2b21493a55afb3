Imports System.Threading

Public Class StartTests

    <Fact>
    Public Sub StartingOpensTheMainWindowWithTheWelcomeTextAndClosingEndsIt()
        Dim help As String = Nothing, viewType As String = Nothing, resizeType As String = Nothing
        Dim closing As List(Of String) = Nothing
        Dim mainIsDefault As Boolean
        ' The application object runs its own message loop, so it starts on a separate thread that
        ' the test waits on.
        Dim starter As New Thread(
            Sub()
                Dim app As New Global.BulkPicMe.My.MyApplication()
                Dim loaded As EventHandler = Sub()
                                                 ' Idle fires again during and after the close; help
                                                 ' being set marks the work as done.
                                                 If help IsNot Nothing Then Return
                                                 Dim window As Global.BulkPicMe.BulkPicMe = Forms.BulkPicMe
                                                 mainIsDefault = app.ApplicationContext.MainForm Is window
                                                 help = window.txt_Instructions.Text
                                                 viewType = window.cmb_1ViewType.Text
                                                 resizeType = window.cmb_3ResizeType.Text
                                                 ' An empty list of captions means closing asks
                                                 ' nothing.
                                                 closing = Answering(Sub() window.Close())
                                             End Sub
                AddHandler Application.Idle, loaded
                Try
                    app.Run(New String() {})
                Finally
                    ' Idle is a shared event, so the handler must go or it would keep firing in
                    ' later tests.
                    RemoveHandler Application.Idle, loaded
                End Try
            End Sub)
        ' Windows Forms windows and dialogs need a single-threaded apartment.
        starter.SetApartmentState(ApartmentState.STA)
        starter.Start()
        ' The one-minute limit keeps a hung start from blocking the run; False means Run never
        ' returned.
        Assert.True(starter.Join(60000))
        Assert.True(mainIsDefault)
        Assert.StartsWith("Welcome to BulkPicMe", help)
        Assert.Equal("Details", viewType)
        Assert.Equal("%", resizeType)
        Assert.Empty(closing)
    End Sub

End Class
