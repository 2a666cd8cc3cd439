''' <summary>
''' Downloads each URL's text as UTF-8 and passes successful results to Form1's parser, then starts
''' the next selectedCheats key whose value is empty, so the downloads run one after another on one
''' WebClient.
''' </summary>
Public Class DownloadAsync

    Private _cheatDBKey As String
    Private WithEvents wc As New System.Net.WebClient

    Public Sub Start(cheatKey As String)
        _cheatDBKey = cheatKey ' cheatKey is url
        wc.Encoding = System.Text.Encoding.UTF8
        wc.DownloadStringAsync(New Uri(cheatKey))
    End Sub

    Sub wc_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles wc.DownloadProgressChanged
    End Sub

    Sub wc_DownloadStringCompleted(sender As Object, e As System.Net.DownloadStringCompletedEventArgs) Handles wc.DownloadStringCompleted
        With Form1
            ' The key is marked done even when the download failed or was cancelled, so it is not
            ' fetched again.
            .selectedCheats(_cheatDBKey) = "done"
            If e.Error Is Nothing AndAlso Not e.Cancelled Then
                .ParseCheatslips(e.Result)
            End If
            .CheckProgress()

            ' ToList takes a copy because the loop writes to the dictionary, and Exit For starts
            ' only one new download.
            For Each it In .selectedCheats.ToList
                If .selectedCheats.Item(it.Key) = "" Then
                    .selectedCheats.Item(it.Key) = "."
                    Start(it.Key)
                    Exit For
                End If
            Next

        End With
    End Sub

End Class
