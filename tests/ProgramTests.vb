''' <summary>
''' Drives the real forms: the constructor removes the saved token file, and Closed runs a blocking
''' UI action while a timer shuts each form that appears, so tests can assert which dialogs showed,
''' in what order, and whether tokens were written.
''' </summary>
Public Class ProgramTests

    Private settingsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DiffuseTweet.txt")

    Public Sub New()
        IO.File.Delete(settingsFile)
    End Sub

    ' Runs action while a timer closes the modal form on top, else an open Main; returns their types.
    Private Function Closed(ByVal action As Action) As List(Of String)
        Dim names As New List(Of String)
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   Dim open = Application.OpenForms.Cast(Of Form)().ToList()
                                   ' A modal form wins over Main, so with no saved token Start
                                   ' yields Auth first and then Main, matching the expected
                                   ' {"Auth", "Main"}.
                                   Dim f = If(open.LastOrDefault(Function(x) x.Modal), open.OfType(Of Main)().FirstOrDefault())
                                   If f IsNot Nothing Then names.Add(f.GetType().Name) : f.Close()
                               End Sub
        timer.Start()
        ' The action blocks in a message loop, which lets the timer tick during it; the timer is
        ' disposed only after it returns.
        action()
        timer.Dispose()
        Return names
    End Function

    Private Function Click(ByVal auth As Auth, ByVal button As String) As List(Of String)
        Return Closed(Sub() CType(auth.Controls(button), Button).PerformClick())
    End Function

    Private Sub SaveToken()
        Dim main As New Main With {.twOAuthToken = "token", .twOAuthTokenSecret = "secret"}
        main.fileSave()
    End Sub

    Private Sub Start()
        ' Runs the application framework class by reflection, as launching the program would, so
        ' Main_Load runs inside Application.Run.
        Dim app As Object = Activator.CreateInstance(GetType(Main).Assembly.GetType("DiffuseTweet.My.MyApplication"))
        app.Run(New String() {})
    End Sub

    <Fact>
    Public Sub Start_OpensAuthOnlyWhileNoTokenIsSaved()
        Assert.Equal({"Auth", "Main"}, Closed(AddressOf Start))
        SaveToken()
        Assert.Equal({"Main"}, Closed(AddressOf Start))
    End Sub

    <Fact>
    Public Sub Regist_SavesTokensOnlyForThePINThatThePageShows()
        Dim auth As New Auth
        auth.Show()
        ' Under Mono, Process.Start throws once the page is written.
        Record.Exception(Sub() CType(auth.Controls("btnOAuth"), Button).PerformClick())
        Dim page As String = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetTempPath(), "DiffuseTweet_authorize.html"))
        auth.Controls("txtPIN").Text = "0"
        ' With PIN 0, one form must still be closed, Auth stays shown and no settings file is
        ' written.
        Assert.Equal(1, Click(auth, "btnRegist").Count)
        Assert.True(auth.Visible)
        Assert.False(IO.File.Exists(settingsFile))
        ' Takes the PIN that GetAuthorizationLink wrote into the page.
        auth.Controls("txtPIN").Text = Text.RegularExpressions.Regex.Match(page, "PIN: <b>(\d+)<").Groups(1).Value
        Assert.Equal(1, Click(auth, "btnRegist").Count)
        Assert.True(auth.IsDisposed)
        Dim main As New Main
        main.fileLoad()
        ' Each token is a Guid in N format, which is 32 lowercase hex digits.
        Assert.Matches("^[0-9a-f]{32}$", main.twOAuthToken)
        Assert.Matches("^[0-9a-f]{32}$", main.twOAuthTokenSecret)
    End Sub

    <Fact>
    Public Sub Cancel_ClosesOnlyOnceATokenIsSaved()
        Dim auth As New Auth
        auth.Show()
        Assert.Equal(1, Click(auth, "btnCancel").Count)
        Assert.True(auth.Visible)
        SaveToken()
        Assert.Empty(Click(auth, "btnCancel"))
        Assert.True(auth.IsDisposed)
    End Sub
End Class
