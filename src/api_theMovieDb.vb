' Queries The Movie Database web API for TV shows and turns the results into clickable panels for
' the discover view. discoverTv builds a query URL ending in "page=" for the chosen mode, removes
' the old panels and starts the background worker. The worker fetches page after page, turns each
' result into a Serie, may cut the list to 20 and builds one Panel per show. Progress goes to the
' main form's wait bar, and on completion the panels are added to the discover flow panel. Each
' panel's trailer label fetches and lists YouTube trailers, and its add-show label hands the show
' name to the add-series search.
Imports System.ComponentModel
Module api_theMovieDb
    ''' <summary>
    ''' Sent as the api_key query parameter on every request, and replaced by "***" before a failing
    ''' URL is shown in an error.
    ''' </summary>
    Private Const api_theMovieDb_key As String = "YOUR_TMDB_API_KEY"
    ''' <summary>
    ''' Set by discoverTv up to the trailing "page=", so the worker gets each page's address by
    ''' appending the page number.
    ''' </summary>
    Private mainURLquery As String = ""

    Private advancedSearch_rating As String
    Private advancedSearch_airdate As String
    Private advancedSearch_genres As String
    ''' <summary>
    ''' When True, the worker keeps only the first 20 shows after it has fetched every page.
    ''' </summary>
    Private advancedSearch_limitResult As Boolean

    Public discoverSeries As List(Of Serie) = New List(Of Serie)
    ''' <summary>
    ''' Built by the worker, added to the form by the completion handler, and disposed at the start
    ''' of the next discoverTv call.
    ''' </summary>
    Public discoverSeriesPanels As List(Of Panel) = New List(Of Panel)
    ''' <summary>
    ''' Set by a trailer click to the Tag of the clicked label, which holds the show id.
    ''' </summary>
    Public discoverSeriesSelectedSerieId As String
    Public listOfTrailers As List(Of Trailers) = New List(Of Trailers)

#Region "Discover TV"

    ''' <summary>
    ''' Accepts "airing_today", "discover_recent" or "discover_advanced", compared
    ''' case-insensitively; each branch sets the URL and whether results are capped.
    ''' </summary>
    Friend Sub discoverTv(queryType As String)
        ' The running search reads the fields below, so a call made meanwhile changes nothing.
        If bWorker_drawDiscoverSeries.IsBusy Then Exit Sub
        ' Each search starts from empty filters, so values from an earlier advanced search do not
        ' reach a later URL.
        mainURLquery = ""
        advancedSearch_rating = ""
        advancedSearch_airdate = ""
        advancedSearch_genres = ""
        advancedSearch_limitResult = True

        If queryType.ToLower = "airing_today" Then
            advancedSearch_limitResult = False
            ' Airing-today results are never capped, so every page the API reports is shown.
            mainURLquery = readLineTextFile(fileConfig, 68) & "tv/airing_today?api_key=" & api_theMovieDb_key & "&language=en-US&page="

        ElseIf queryType.ToLower = "discover_recent" Then
            advancedSearch_limitResult = True
            ' The recent mode uses fixed filters: average vote of at least 6, first aired from
            ' 2017, sorted by popularity, with an empty genre list.
            mainURLquery = readLineTextFile(fileConfig, 68) & "discover/tv?api_key=" & api_theMovieDb_key & "&language=en-US&sort_by=popularity.desc&timezone=America%2FNew_York&vote_average.gte=6&first_air_date.gte=2017&with_genres=&include_null_first_air_dates=false&page="

        ElseIf queryType.ToLower = "discover_advanced" Then
            ' get selected options fronm adacned tab

            advancedSearch_limitResult = frm_discoverAdvanced.ckb_lockResults.CheckState
            advancedSearch_rating = frm_discoverAdvanced.cmb_voteAverage.SelectedItem.ToString
            If frm_discoverAdvanced.cmb_year.SelectedItem.ToString = "All" Then
                ' "All" becomes 1950 as the lower bound for first_air_date.gte rather than leaving
                ' the bound out.
                advancedSearch_airdate = 1950
            Else
                advancedSearch_airdate = frm_discoverAdvanced.cmb_year.SelectedItem.ToString
            End If

            ' Each checked box adds its Tag and a comma; with boxes tagged 10 and 20 checked, the
            ' string becomes "10,20," and the step below trims it to "10,20".
            For Each ckb As CheckBox In frm_discoverAdvanced.flp_genres.Controls
                If ckb.CheckState Then
                    advancedSearch_genres = advancedSearch_genres + (ckb.Tag + ",")
                End If
            Next

            If advancedSearch_genres <> "" Then
                ' Only a trailing comma is removed; the list is sent as with_genres.
                If advancedSearch_genres(advancedSearch_genres.Count - 1) = "," Then
                    advancedSearch_genres = advancedSearch_genres.Remove(advancedSearch_genres.Count - 1, 1)
                End If
            Else
                advancedSearch_genres = ""
            End If

            mainURLquery = readLineTextFile(fileConfig, 68) & "discover/tv?api_key=" & api_theMovieDb_key & "&language=en-US&sort_by=popularity.desc&timezone=America%2FNew_York&vote_average.gte=" & advancedSearch_rating & "&first_air_date.gte=" & advancedSearch_airdate & "&with_genres=" & advancedSearch_genres & "&include_null_first_air_dates=false&page="
        End If

        ' A call made while a search is still running does not start a new one.
        If bWorker_drawDiscoverSeries.IsBusy = False Then
            ' The previous panels go in every case, so a search that finds nothing leaves no stale
            ' result. Old panels are disposed before the list is cleared, so their controls are
            ' released. This runs on the UI thread, since disposing removes them from the form.
            For Each dp As Panel In discoverSeriesPanels
                dp.Dispose()
            Next
            discoverSeriesPanels.Clear()
            ' The loading screen and a zeroed progress bar are shown before the worker starts, so
            ' progress reports count up from 0.
            frm_main.showLoadingScreen(True, False, "right")
            frm_main.prg_waitRight.Value = 0
            bWorker_drawDiscoverSeries.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Downloads the TV genre list and returns one Genres per entry that has both an id and a name;
    ''' on any failure it shows the error and returns Nothing instead of a partial list.
    ''' </summary>
    Friend Function getTvGenres() As List(Of Genres)
        Dim temp_listOfGenres As New List(Of Genres)
        Dim genresURL = readLineTextFile(fileConfig, 68) & "genre/tv/list?api_key=" & api_theMovieDb_key & "&language=en-US"
        Dim wc As New Net.WebClient
        Dim response As Byte()
        Dim item As Object

        Try
            wc.Headers("content-type") = "application/json"
            response = wc.DownloadData(genresURL)
            Dim jsonSearchResult As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(System.Text.Encoding.UTF8.GetString(response))
            item = jsonSearchResult.SelectToken("genres")

            ' Each element under "genres" is read as an object; a missing "genres" token ends up
            ' in the Catch.
            For Each result As Newtonsoft.Json.Linq.JObject In item
                Dim temp_genre As New Genres
                temp_genre.id = result.SelectToken("id")
                temp_genre.name = result.SelectToken("name")

                If Not IsNothing(temp_genre.id) And Not IsNothing(temp_genre.name) Then
                    temp_listOfGenres.Add(temp_genre)
                End If
            Next

            wc.Dispose()
        Catch ex As Exception
            wc.Dispose()
            temp_listOfGenres = Nothing
            showError("In getTvGenres", ex)
        End Try

        Return temp_listOfGenres
    End Function

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach the DoWork, ProgressChanged and
    ''' RunWorkerCompleted handlers.
    ''' </summary>
    Public WithEvents bWorker_drawDiscoverSeries As New BackgroundWorker
    ''' <summary>
    ''' Fetches every result page for mainURLquery, turns entries into Serie objects, then builds
    ''' one Panel per show into discoverSeriesPanels for the completion handler to place on the
    ''' form.
    ''' </summary>
    Private Sub bWorker_drawDiscoverSeriesDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bWorker_drawDiscoverSeries.DoWork
        Dim temp_series As List(Of Serie) = New List(Of Serie)
        Dim error_exit As Boolean
        Dim counter As Integer
        Dim total_pages As Integer
        Dim seriesURL As String
        Dim wc As Net.WebClient
        Dim response As Byte()
        Dim item As Object
        Dim result As Newtonsoft.Json.Linq.JObject
        Dim temp_serie As Serie

        error_exit = False
        counter = 1
        ' Starting total_pages at 1 makes sure page 1 is always fetched; each response then
        ' replaces it with the API's own count.
        total_pages = 1

        ' Ends when the page counter passes total_pages, at the page cap, or on the first error;
        ' with total_pages of 3, pages 1, 2 and 3 are fetched and counter 4 ends the loop.
        While error_exit = False
            If counter <= total_pages Then
                seriesURL = mainURLquery & counter.ToString
                wc = New Net.WebClient

                Try
                    wc.Headers("content-type") = "application/json"
                    response = wc.DownloadData(seriesURL)
                    Dim jsonSearchResult As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(System.Text.Encoding.UTF8.GetString(response))
                    total_pages = jsonSearchResult.SelectToken("total_pages")

                    item = jsonSearchResult.SelectToken("results")

                    For Each result In item
                        temp_serie = New Serie
                        temp_serie.id = result.SelectToken("id")

                        ' An entry without an id gets no Serie, since the id is what the panel's
                        ' Name and Tags are built from.
                        If IsNothing(temp_serie.id) Then
                            ' do nothing
                        Else
                            temp_serie.seriesName = result.SelectToken("name")
                            If IsNothing(temp_serie.seriesName) Then
                                ' A missing name or overview falls back to a text from the
                                ' language file, so the labels never show an empty value from a
                                ' null token.
                                temp_serie.seriesName = readLineTextFile(langPath, 8)
                            End If

                            temp_serie.siteRating = result.SelectToken("vote_average")
                            If IsNothing(temp_serie.siteRating) Then
                                temp_serie.siteRating = ""
                            End If

                            temp_serie.banner = result.SelectToken("poster_path")
                            If IsNothing(temp_serie.banner) Then
                                temp_serie.banner = ""
                            End If

                            temp_serie.overview = result.SelectToken("overview")
                            If IsNothing(temp_serie.overview) Then
                                temp_serie.overview = readLineTextFile(langPath, 8)
                            End If

                            temp_series.Add(temp_serie)
                        End If
                    Next

                    wc.Dispose()

                    counter = counter + 1

                    ' The counter is raised after each page, so reaching 39 means pages 1 to 38
                    ' have been read, and no more are requested.
                    If counter = 39 Then
                        error_exit = True
                    End If
                Catch ex As Exception
                    wc.Dispose()
                    ' A failure on any page throws away the pages already collected, so the panel
                    ' step below builds nothing and the completion handler shows its no-results
                    ' message.
                    temp_series = Nothing
                    ' The key is masked in the URL shown in the error.
                    showError("In discoverSeries - URL:" & mainURLquery.Replace(api_theMovieDb_key, "***"), ex)
                    discoverSeries = Nothing
                    error_exit = True
                End Try
            Else
                error_exit = True
            End If
        End While


        'fix the  problem of advanced search results being more than 20
        ' this will limit the search result to 20 results
        If Not IsNothing(temp_series) AndAlso advancedSearch_limitResult = True AndAlso temp_series.Count > 20 Then
            ' Removes from the end down to index 20; with 45 shows, indices 44 to 20 go, 25
            ' removals, leaving indices 0 to 19.
            For i = temp_series.Count - 1 To 20 Step -1
                temp_series.Remove(temp_series.Item(i))
            Next
        End If


        ' add the seried to the main variable and start the form

        ' create the controls from thegiven data found
        Dim counter2 As Integer = 0
        ' ReportProgress throws unless WorkerReportsProgress is True, so it is set before the
        ' first report below.
        bWorker_drawDiscoverSeries.WorkerReportsProgress = True

        ' The previous panels were disposed and cleared on the UI thread before the worker started.
        ' A failed page leaves temp_series as Nothing, and no panel is built.
        If Not IsNothing(temp_series) AndAlso temp_series.Count > 0 Then
            For Each serie As Serie In temp_series
                Dim discoverTv_new_panel As New Panel
                With discoverTv_new_panel
                    ' The show id goes into the panel name and into the Tag of each child except
                    ' the add-show label, which holds the show name for the add-series search.
                    .Name = "discoverTv_panel_" & serie.id
                    .Tag = serie.id
                    ' The fixed 285 by 230 size fits the child controls laid out below, the lowest
                    ' of which ends at y 225.
                    .Width = 285
                    .Height = 230
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = theme_panelSerie_backColor
                End With

                'ADD Name
                Dim discoverTv_new_panel_lb_serieName As New Label
                ' The same bold font is reused for the rating label further down.
                Dim boldFont As Font = New Font(discoverTv_new_panel_lb_serieName.Font, FontStyle.Bold)
                discoverTv_new_panel_lb_serieName.Font = boldFont
                With discoverTv_new_panel_lb_serieName
                    .Name = "lb_serieName"
                    .AutoSize = False
                    .Size = New Size(279, 34)
                    .Location = New Point(3, 3)
                    .ForeColor = theme_panelSerie_normalTextColor
                    .BackColor = theme_panelSerie_backColor
                    .TextAlign = ContentAlignment.TopCenter

                    .Tag = serie.id
                    .Text = serie.seriesName
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_lb_serieName)

                'ADD BANNER
                Dim discoverTv_new_panel_pb_seriesBanner As New PictureBox
                With discoverTv_new_panel_pb_seriesBanner
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .Location = New Point(3, 37)
                    .Width = 90
                    .Height = 130
                    .Tag = serie.id
                    .Name = "discoverTv_pb_seriesBanner"
                    Try
                        ' The banner path from the result is appended to a base read from the
                        ' config file and loaded from that address by the PictureBox.
                        .ImageLocation = readLineTextFile(fileConfig, 69) & serie.banner
                        ' Adds 100 ms per panel, so a capped list of 20 shows waits about two
                        ' seconds in total here.
                        Threading.Thread.Sleep(100)
                    Catch ex As Exception
                        ' If setting the location throws, a bundled error image from the themes
                        ' folder is shown instead.
                        Dim FileStream As New IO.FileStream(Application.StartupPath & "\data\themes\Error2.jpg", IO.FileMode.Open, IO.FileAccess.Read)
                        .Image = Image.FromStream(FileStream)
                        FileStream.Close()
                    End Try
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_pb_seriesBanner)

                'ADD vote icon Star
                Dim discoverTv_new_panel_pb_voteImage As New PictureBox
                With discoverTv_new_panel_pb_voteImage
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .Location = New Point(96, 37)
                    .Width = 15
                    .Height = 15
                    .Tag = serie.id
                    .Name = "discoverTv_pb_voteImage"
                    Try
                        ' If the star icon is missing, the PictureBox stays empty and the error is
                        ' ignored.
                        ' The image is copied, as one read from a stream needs it open.
                        Dim FileStream As New IO.FileStream(themeImages & "13.png", IO.FileMode.Open, IO.FileAccess.Read)
                        .Image = New Bitmap(Image.FromStream(FileStream))
                        FileStream.Close()
                    Catch ex As Exception

                    End Try
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_pb_voteImage)

                'ADD vote number
                Dim discoverTv_new_panel_lb_rating As New Label
                discoverTv_new_panel_lb_rating.Font = boldFont
                With discoverTv_new_panel_lb_rating
                    .Name = "lb_rating"
                    .Location = New Point(116, 37)
                    .ForeColor = theme_panelSerie_normalTextColor
                    .BackColor = theme_panelSerie_backColor
                    .TextAlign = ContentAlignment.TopLeft

                    .Tag = serie.id
                    .Text = serie.siteRating
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_lb_rating)

                'ADD OVERVIEW richtextbox
                Dim discoverTv_new_panel_rtb_overview As New RichTextBox
                With discoverTv_new_panel_rtb_overview
                    .Name = "rtb_overview"
                    .Size = New Size(186, 109)
                    .Location = New Point(96, 60)
                    .ForeColor = theme_panelSerie_normalTextColor
                    .BackColor = theme_panelSerie_backColor
                    .Tag = serie.id
                    ' A localized label is put before the overview text.
                    .Text = readLineTextFile(langPath, 32) & ": " & serie.overview
                    .ReadOnly = True
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_rtb_overview)

                'add trailer button
                Dim discoverTv_new_panel_lb_trailer As New Label
                With discoverTv_new_panel_lb_trailer
                    .Name = "lb_trailer"
                    .Location = New Point(3, 173)
                    .Size = New Size(279, 25)
                    .Tag = serie.id
                    .ForeColor = theme_panelSerie_bt_textColor
                    .BackColor = theme_panelSerie_bt_backColor
                    .Text = readLineTextFile(langPath, 107)
                    .TextAlign = ContentAlignment.MiddleCenter
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_lb_trailer)
                ' The trailer label acts as a button: a click reads the show id from its Tag, and
                ' hover and leave call the shared handlers for both labels.
                AddHandler discoverTv_new_panel_lb_trailer.Click, AddressOf lb_trailer_Click
                AddHandler discoverTv_new_panel_lb_trailer.MouseHover, AddressOf bt_serie_MouseHover
                AddHandler discoverTv_new_panel_lb_trailer.MouseLeave, AddressOf bt_serie_MouseLeave

                'add add show button
                Dim discoverTv_new_panel_lb_addShow As New Label
                With discoverTv_new_panel_lb_addShow
                    .Name = "lb_addShow"
                    .Location = New Point(3, 200)
                    .Size = New Size(279, 25)
                    ' The show name, not the id, is stored here, because lb_addShow_Click puts the
                    ' Tag straight into the search box.
                    .Tag = serie.seriesName
                    .ForeColor = theme_panelSerie_bt_textColor
                    .BackColor = theme_panelSerie_bt_backColor
                    .Text = readLineTextFile(langPath, 108)
                    .TextAlign = ContentAlignment.MiddleCenter
                End With
                discoverTv_new_panel.Controls.Add(discoverTv_new_panel_lb_addShow)
                AddHandler discoverTv_new_panel_lb_addShow.Click, AddressOf lb_addShow_Click
                AddHandler discoverTv_new_panel_lb_addShow.MouseHover, AddressOf bt_serie_MouseHover
                AddHandler discoverTv_new_panel_lb_addShow.MouseLeave, AddressOf bt_serie_MouseLeave

                discoverSeriesPanels.Add(discoverTv_new_panel)

                counter2 = counter2 + 1
                ' Reports the share of panels built; the 5th of 20 shows gives 5 * 100 / 20 = 25.
                bWorker_drawDiscoverSeries.ReportProgress((counter2 * 100) / temp_series.Count)
            Next
        End If
    End Sub

    Private Sub bWorker_drawDiscoverSeriesProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bWorker_drawDiscoverSeries.ProgressChanged
        ' The label shows a localized prefix followed by the percentage, for example "25%" at the
        ' end.
        frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 111) & e.ProgressPercentage.ToString & "%"
        frm_main.prg_waitRight.Refresh()
        frm_main.prg_waitRight.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Puts the built panels on the main form in list order, or shows a no-results message when
    ''' none were built, which also covers a failed fetch; the loading screen is hidden in both
    ''' cases.
    ''' </summary>
    Private Sub bWorker_drawDiscoverSeriesWorkCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_drawDiscoverSeries.RunWorkerCompleted
        If discoverSeriesPanels.Count > 0 Then
            For Each dp As Panel In discoverSeriesPanels
                frm_main.flp_discoverMiddle.Controls.Add(dp)
            Next
        Else
            MsgBox(readLineTextFile(langPath, 122))
        End If
        frm_main.showLoadingScreen(False, False, "right")
    End Sub


#End Region


#Region "handle trailers"
    ''' <summary>
    ''' Downloads the videos for one show id and returns only YouTube entries of type trailer that
    ''' have a key; it returns an empty list when none match and Nothing when the download or
    ''' parsing fails.
    ''' </summary>
    Public Function discover_getTrailers(serieId As String) As List(Of Trailers)
        Dim tempTrailers As New List(Of Trailers)
        Dim trailersURL = readLineTextFile(fileConfig, 68) & "tv/" & serieId & "/videos?api_key=" & api_theMovieDb_key & "&language=en-US"
        Dim wc As New Net.WebClient
        Dim response As Byte()

        Try
            wc.Headers("content-type") = "application/json"
            response = wc.DownloadData(trailersURL)
            Dim jsonSearchResult As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(System.Text.Encoding.UTF8.GetString(response))
            Dim item As Object = jsonSearchResult.SelectToken("results")

            For Each result As Newtonsoft.Json.Linq.JObject In item
                Dim temp_Trailers As New Trailers
                temp_Trailers.key = result.SelectToken("key")
                If IsNothing(temp_Trailers.key) Then
                    ' Missing key, site and type become empty strings, so the filter below can
                    ' call ToLower on them without meeting Nothing.
                    temp_Trailers.key = ""
                End If

                temp_Trailers.name = result.SelectToken("name")
                If IsNothing(temp_Trailers.name) Then
                    ' A missing name uses a text from the language file, since the name is what
                    ' the trailer list box shows.
                    temp_Trailers.name = readLineTextFile(langPath, 8)
                End If

                temp_Trailers.site = result.SelectToken("site")
                If IsNothing(temp_Trailers.site) Then
                    temp_Trailers.site = ""
                End If

                temp_Trailers.type = result.SelectToken("type")
                If IsNothing(temp_Trailers.type) Then
                    temp_Trailers.type = ""
                End If

                tempTrailers.Add(temp_Trailers)
            Next

            wc.Dispose()
        Catch ex As Exception
            wc.Dispose()
            tempTrailers = Nothing
            showError("Error In temp trailers", ex)

        End Try

        If Not IsNothing(tempTrailers) Then

            Dim finalTrailers As New List(Of Trailers)
            For Each Trailer As Trailers In tempTrailers
                ' Site and type are compared in lower case, so "YouTube" and "Trailer" both match.
                If Trailer.key <> "" And Trailer.site.ToLower = "youtube" And Trailer.type.ToLower = "trailer" Then
                    finalTrailers.Add(Trailer)
                End If
            Next
            Return finalTrailers
        Else
            Return Nothing
        End If
    End Function
#End Region

    ''' <summary>
    ''' Handles a click on a panel's trailer label: fetches that show's trailers, lists their names
    ''' on the trailers form and shows it, or shows a message when there are none.
    ''' </summary>
    Sub lb_trailer_Click(sender As Object, e As EventArgs)
        ' show video trailers
        If sender.Tag <> "" Then
            ' The id is kept in the module field as well as passed on, so it stays available after
            ' the click.
            discoverSeriesSelectedSerieId = sender.tag
            listOfTrailers = discover_getTrailers(discoverSeriesSelectedSerieId)
            frm_trailers.lb_trailers.Items.Clear()
            If Not IsNothing(listOfTrailers) Then
                If listOfTrailers.Count > 0 Then
                    ' Names are added in list order, so each list-box index matches the same index
                    ' in listOfTrailers.
                    For Each Trailer As Trailers In listOfTrailers
                        frm_trailers.lb_trailers.Items.Add(Trailer.name)
                    Next
                    frm_trailers.Show()
                Else
                    MsgBox(readLineTextFile(langPath, 112))
                    listOfTrailers.Clear()
                End If
            Else
                MsgBox(readLineTextFile(langPath, 112))
                ' After a failed fetch, listOfTrailers is set to an empty list instead of staying
                ' Nothing, so later reads of it see no trailers.
                listOfTrailers = New List(Of Trailers)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles a click on a panel's add-show label by opening the add-series form, filling its
    ''' search box with the show name from the Tag and starting the search.
    ''' </summary>
    Sub lb_addShow_Click(sender As Object, e As EventArgs)
        ' change serieID to search for a serie
        If sender.Tag <> "" Then
            form_addSeries.Show()
            form_addSeries.tb_searchSerie.Text = sender.tag
            ' The search box is filled before the click is simulated, so the search runs on the
            ' show name.
            form_addSeries.bt_searchSerie.PerformClick()
        End If
    End Sub

End Module

''' <summary>
''' Holds one video entry from the videos response; every field is a string, and
''' discover_getTrailers fills each missing one with a default.
''' </summary>
Friend Class Trailers
    Public Property key As String
    Public Property name As String
    Public Property site As String
    Public Property type As String
End Class
''' <summary>
''' Holds one genre from the genre list; getTvGenres keeps only genres whose id and name are both
''' present.
''' </summary>
Friend Class Genres
    Public Property id As String
    Public Property name As String
End Class
