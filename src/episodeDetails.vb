''' <summary>
''' Works behind an episode-details view, acting on the series, season and episode currently
''' selected in fileCommand. Each click handler requires all three selections to be non-empty, then
''' looks up the episode through fileCommand. It either opens the episode's IMDb page, opens its
''' banner file, or writes the comments box back into the series XML. Hover styling goes to visuals,
''' and a context-menu Copy copies selected text.
''' </summary>
Public Class episodeDetails

    Private Sub bt_episodeImdb_Click(sender As Object, e As System.EventArgs) Handles bt_episodeImdb.Click
        If Not fileCommand.selectedSerieId = "" And Not fileCommand.selectedEpisode = _
            "" And Not fileCommand.selectedSeason = "" Then
            Dim epi As Episode = fileCommand.getEpisode(fileCommand.selectedSerieId, fileCommand.selectedSeason, fileCommand.selectedEpisode)

            If Not IsNothing(epi) Then
                ' An episode without an IMDb id opens nothing.
                If Not epi.imdbId = "" Then
                    Try
                        System.Diagnostics.Process.Start("http://imdb.com/title/" + epi.imdbId)

                    Catch ex As Exception
                        visuals.showError("999", "Couldn't start browser!")
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub lbl_saveEpComments_Click(sender As Object, e As System.EventArgs) Handles lbl_saveEpComments.Click
        If Not fileCommand.selectedSerieId = "" And Not fileCommand.selectedEpisode = "" And Not fileCommand.selectedSeason = "" Then
            Dim serie As Serie = fileCommand.getSerie(fileCommand.selectedSerieId)
            Dim currentEpisode As Episode = fileCommand.getEpisode(fileCommand.selectedSerieId, fileCommand.selectedSeason, fileCommand.selectedEpisode)
            ' A selection that names no stored series or episode saves nothing.
            If IsNothing(serie) Or IsNothing(currentEpisode) Then Exit Sub

            ' The series' own episode object is changed, matched by id, because writeSerieToXml
            ' saves the whole series. Each id match rewrites the XML and shows message 67 of the
            ' language file.
            For Each Episode As Episode In serie.episodes
                If currentEpisode.id = Episode.id Then
                    Episode.comments = Me.rtb_episodeComments.Text
                    fileCommand.writeSerieToXml(serie)
                    MsgBox(fileCommand.readLineTextFile(visuals.langPath, 67))
                End If
            Next

        End If
    End Sub

    Private Sub pb_episodeBanner_Click(sender As Object, e As System.EventArgs) Handles pb_episodeBanner.Click
        If Not fileCommand.selectedSerieId = "" And Not fileCommand.selectedEpisode = "" And Not fileCommand.selectedSeason = "" Then
            Dim Episode As Episode = fileCommand.getEpisode(fileCommand.selectedSerieId, fileCommand.selectedSeason, fileCommand.selectedEpisode)
            ' AndAlso keeps the filename check from running on a missing episode.
            If Not IsNothing(Episode) AndAlso Not IsNothing(Episode.filename) Then
                If Not Episode.filename = "" Then
                    Try
                        System.Diagnostics.Process.Start(readLineTextFile(fileConfig, 67) + Episode.filename.ToString)

                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub bt_episodeImdb_MouseHover(sender As Object, e As System.EventArgs) Handles bt_episodeImdb.MouseHover, lbl_saveEpComments.MouseHover
        visuals.bt_serie_MouseHover(sender, e)
    End Sub

    Private Sub bt_episodeImdb_MouseLeave(sender As Object, e As System.EventArgs) Handles bt_episodeImdb.MouseLeave, lbl_saveEpComments.MouseLeave
        visuals.bt_serie_MouseLeave(sender, e)
    End Sub


    Public Sub tsm_Copy_Click(sender As Object, e As System.EventArgs) Handles tsm_Copy.Click
        Dim source As Object = sender
        ' From the menu item, the target is the control the context menu was opened on.
        If TypeOf sender Is ToolStripMenuItem Then source = cms_Copy.SourceControl
        ' source is an Object, so SelectedText and Copy bind at run time, and copying happens only
        ' when text is selected.
        If source IsNot Nothing AndAlso source.SelectedText <> "" Then
            source.Copy()
        End If
    End Sub
End Class
