''' <summary>
''' Plays trailers chosen by name from a list in an embedded browser. On load, the form takes its
''' title from a language file and applies the theme colours to the list. Selecting a name scans the
''' shared listOfTrailers and writes a YouTube embed page into the browser for the matching trailer.
''' Closing the form empties listOfTrailers, so it must be filled again before the form is next
''' used.
''' </summary>
Public Class frm_trailers
    Private Sub frm_trailers_load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = fileCommand.readLineTextFile(langPath, 113)
        lb_trailers.BackColor = theme_middleView_backColor
        lb_trailers.ForeColor = theme_middleView_bt_textColor
    End Sub

    Private Sub lb_trailers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb_trailers.SelectedIndexChanged
        If IsNothing(lb_trailers.SelectedItem) = False Then

            If listOfTrailers.Count > 0 Then
                For Each trailer As Trailers In listOfTrailers
                    ' The match is by display text, so if two trailers share a name, each one
                    ' rewrites the page and the last one stays shown.
                    If trailer.name = lb_trailers.SelectedItem.ToString Then
                        Try
                            Dim trailerUrl As String = "https://www.youtube.com/embed/" & trailer.key

                            ' The X-UA-Compatible meta tag asks the WebBrowser control's Internet
                            ' Explorer engine for its newest document mode instead of an older
                            ' compatibility mode.
                            Dim htmlTrailer As String = "<html>
<head><meta http-equiv=""X-UA-Compatible"" content=""IE=edge"" />
<body>
<iframe id=""ytplayer"" type=""text/html"" width=""640"" height=""360"" src=""" & trailerUrl & """ frameborder=""0""></iframe>
</body></html>"
                            wb_trailers.DocumentText = htmlTrailer
                        Catch ex As Exception
                            showError("loading trailer", ex)
                        End Try
                    End If
                Next
            End If

        End If
    End Sub


    Private Sub frm_trailers_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        listOfTrailers.Clear()
    End Sub
End Class
