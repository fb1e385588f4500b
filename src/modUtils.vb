Module modUtils

    Public Function DownloadFile(ByVal downloadUrl As String) As String

        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(downloadUrl)
        Dim response As System.Net.WebResponse
        Try
            response = request.GetResponse()
        Catch ex As Exception
            ' Any request failure returns an empty string, so callers cannot tell a failure from
            ' an empty download.
            Return ""
        End Try

        Dim reader As New System.IO.StreamReader(response.GetResponseStream())

        Return reader.ReadToEnd()

    End Function


End Module
