Module modUtils

    Public Function DownloadFile(ByVal downloadUrl As String) As String

        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(downloadUrl)
        Dim response As System.Net.WebResponse
        Try
            response = request.GetResponse()
        Catch ex As Exception
            ' Any request failure returns Nothing, so callers can tell a failure from an empty
            ' download.
            Return Nothing
        End Try

        Using reader As New System.IO.StreamReader(response.GetResponseStream())

            Return reader.ReadToEnd()
        End Using

    End Function


End Module
