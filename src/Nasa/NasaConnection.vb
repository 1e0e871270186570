Namespace Nasa

    ''' <summary>
    ''' Checks a NASA API key by asking the API for the astronomy picture of the day with it: the
    ''' answer is 200 for a key in force, 403 for a refused key and 429 for one over its rate limit.
    ''' </summary>
    Public Class NasaConnection
        Implements IDisposable

        Private ReadOnly apiKey As String
        Private ReadOnly client As New Net.Http.HttpClient

        Public Sub New(ByVal apiKey As String, ByVal secureProtocolType As Net.SecurityProtocolType)
            Me.apiKey = apiKey
            Net.ServicePointManager.SecurityProtocol = secureProtocolType
        End Sub

        Public Async Function IsValidApiKey() As Task(Of Boolean)
            Using response = Await client.GetAsync(My.Settings.NasaApiUrl & "/planetary/apod?api_key=" & Uri.EscapeDataString(apiKey))
                Return response.StatusCode = Net.HttpStatusCode.OK
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            client.Dispose()
        End Sub
    End Class
End Namespace
