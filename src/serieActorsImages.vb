''' <summary>
''' Series details view: actors, banners and season images of one stored series, and its comments.
''' Pictures come from the image host only when config line 47 is true.
''' </summary>
Public Class serieActorsImages
    Public Sub loadSeriePics(serieId As String)
        flp_serieDetailsActorsMain.Controls.Clear()
        flp_serieDetailsBanners.Controls.Clear()
        flp_serieDetailsSeasons.Controls.Clear()
        Dim serie As Serie = getSerie(serieId)
        Dim online As Boolean = readLineTextFile(fileConfig, 47).ToLower = "true"

        For Each actor As classActors In serie.actors
            Dim pnl_actor As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .Width = 110, .Height = 210}
            pnl_actor.Controls.Add(newPicture(readLineTextFile(fileConfig, 67) & actor.image, online, 100, 140))
            pnl_actor.Controls.Add(New Label With {.Text = actor.name & vbNewLine & actor.role, .Width = 100, .Height = 50, .ForeColor = theme_middleView_bt_textColor})
            flp_serieDetailsActorsMain.Controls.Add(pnl_actor)
        Next
        For Each image As String In getImagesFromJson(serieId, "series")
            flp_serieDetailsBanners.Controls.Add(newPicture(image, online, 379, 70))
        Next
        For Each image As String In getImagesFromJson(serieId, "season")
            flp_serieDetailsSeasons.Controls.Add(newPicture(image, online, 100, 147))
        Next

        rtb_serieComments.Text = readLineTextFile(langPath, 101) & ": " & serie.comments
    End Sub

    ''' <summary>
    ''' A picture of the image at url (kept in Tag), or of emptyBanner.jpg when not online. It is
    ''' downloaded here rather than through ImageLocation, whose loads finish on this thread.
    ''' </summary>
    Private Function newPicture(url As String, online As Boolean, width As Integer, height As Integer) As PictureBox
        Dim picture As New PictureBox With {.Width = width, .Height = height, .SizeMode = PictureBoxSizeMode.Zoom, .Tag = url}
        Try
            If online Then
                Using client As New Net.WebClient
                    picture.Image = New Bitmap(Image.FromStream(New IO.MemoryStream(client.DownloadData(url))))
                End Using
            Else
                picture.Image = New Bitmap(Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "imgs", "emptyBanner.jpg")))
            End If
        Catch ex As Exception
            showError("in loadSeriePics: " & url, ex)
        End Try
        Return picture
    End Function

    ''' <summary>
    ''' Sends the first banner and the first season image to the back, so the next ones come to the
    ''' front.
    ''' </summary>
    Private Sub tmr_changeImages_Tick(sender As Object, e As EventArgs) Handles tmr_changeImages.Tick
        For Each flp As FlowLayoutPanel In {flp_serieDetailsBanners, flp_serieDetailsSeasons}
            If flp.Controls.Count > 1 Then flp.Controls.SetChildIndex(flp.Controls(0), flp.Controls.Count - 1)
        Next
    End Sub
End Class
