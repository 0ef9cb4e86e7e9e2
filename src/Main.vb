''' <summary>
''' Keeps the OAuth token pair in a two-line text file beside the executable; on load it reads the
''' file and opens the Auth dialog modally while no token was found.
''' </summary>
Public Class Main

    Public tw As New TwitterAPI
    Public twOAuthToken As String = ""
    Public twOAuthTokenSecret As String = ""
    Private settingsFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DiffuseTweet.txt")

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fileLoad()
        If twOAuthToken = "" Then
            Auth.ShowDialog()
        End If
    End Sub

    Public Sub fileSave()
        IO.File.WriteAllLines(settingsFile, New String() {twOAuthToken, twOAuthTokenSecret})
    End Sub

    Public Sub fileLoad()
        twOAuthToken = ""
        twOAuthTokenSecret = ""
        If IO.File.Exists(settingsFile) Then
            Dim lines() As String = IO.File.ReadAllLines(settingsFile)
            ' A file with fewer than two lines makes this indexing throw.
            twOAuthToken = lines(0)
            twOAuthTokenSecret = lines(1)
        End If
    End Sub
End Class
