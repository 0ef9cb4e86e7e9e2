' Stand-in for the TwitterAPI class of the TwitterVB library, with the members that Auth calls.
' Twitter's OAuth sign-in can't be had here: the authorization page is an HTML file in the temp
' folder that shows a fresh random PIN, and an accepted PIN gives a fresh random token pair.
Public Class TwitterAPI

    Public OAuth_Token As String = ""
    Public OAuth_TokenSecret As String = ""
    Private requestPIN As String = ""
    Private Shared random As New Random

    Public Function GetAuthorizationLink(ByVal ConsumerKey As String, ByVal ConsumerSecret As String) As String
        requestPIN = random.Next(1000000, 10000000).ToString()
        Dim page As String = IO.Path.Combine(IO.Path.GetTempPath(), "DiffuseTweet_authorize.html")
        IO.File.WriteAllText(page, "<html><body><p>" & ConsumerKey & "</p><p>PIN: <b>" & requestPIN & "</b></p></body></html>")
        Return New Uri(page).AbsoluteUri
    End Function

    Public Function ValidatePIN(ByVal PIN As String) As Boolean
        If requestPIN = "" OrElse PIN <> requestPIN Then Return False
        requestPIN = ""
        OAuth_Token = Guid.NewGuid().ToString("N")
        OAuth_TokenSecret = Guid.NewGuid().ToString("N")
        Return True
    End Function
End Class
