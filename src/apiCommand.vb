Imports System.ComponentModel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module apiCommand

    'Global api vars
    Public apiToken As String
    Public tempSeriesUpdated As New List(Of Serie)
    ''' <summary>
    ''' Carries the series fetched by addSerie to the add worker and its completion handler; it is
    ''' overwritten on each add, and may be Nothing when the fetch found no id or name.
    ''' </summary>
    Public tempAddSerie As New Serie


    ''' <summary>
    ''' Gets the APIToken
    ''' </summary>
    ''' <returns></returns>
    Public Function getToken() As String
        Dim client As New System.Net.WebClient
        Dim reply As Byte()
        Dim sendData As Byte()
        Dim sendInfo As New Dictionary(Of String, Object)
        sendInfo.Add("apikey", "YOUR_API_KEY")

        Try
            client.Headers("content-type") = "application/json"
            ' The dictionary serialises to an object with one apikey property; indented formatting
            ' only adds whitespace.
            sendData = System.Text.Encoding.Default.GetBytes(JsonConvert.SerializeObject(sendInfo, Formatting.Indented))
            reply = client.UploadData(readLineTextFile(fileConfig, 66) + "/login", "post", sendData)
            Dim thisResponse As String = System.Text.Encoding.Default.GetString(reply)
            client.Dispose()

            Dim apiReply As JObject = JObject.Parse(thisResponse)

            'Mantain this token good
            frm_main.tmr_refreshToken.Start()

            ' If the reply has no token field, SelectToken gives Nothing and ToString throws into
            ' the catch, so that case also returns an empty string.
            Return apiReply.SelectToken("token").ToString
        Catch ex As Exception
            visuals.showError("0", ex)

            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Refresh APITOKEN
    ''' </summary>
    ''' <returns>Token</returns>
    Public Function refreshToken() As String
        Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/refresh_token"
        Dim authentication As String = "Bearer " + apiToken
        Dim client As New System.Net.WebClient
        Dim reply As Byte()

        Try
            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = authentication
            reply = client.DownloadData(apiUrl)

            Dim rootResult As JObject = JObject.Parse(System.Text.Encoding.Default.GetString(reply))

            Return rootResult.SelectToken("token").ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads every page of a series' episode list, maps each entry to an Episode with empty or "0"
    ''' defaults for missing fields, then regroups the episodes by season. No token gives an empty
    ''' list, while a failed page gives Nothing and drops the pages already read; callers here test
    ''' for Nothing to detect failure.
    ''' </summary>
    Public Function getEpisodeListFromJson(ByVal seriesId As String) As List(Of Episode)

        Dim toReturn As New List(Of Episode)

        'Check for token
        If apiToken = "" Then apiToken = getToken()

        'If the token isn't getted, return nothing
        If apiToken = "" Then Return toReturn

        Dim morePages As Boolean = True
        Dim i As Integer = 1
        Dim lastPage As Integer = 1

        While morePages

            ' Paging: lastPage starts at 1 so that page 1 is always fetched. After that, lastPage
            ' takes the server's last page number. With links.last = 3, pages 1, 2 and 3 are read,
            ' then i = 4 ends the loop.
            If i <= lastPage Then

                ' Page numbers in the query start at 1, and each page gets its own WebClient
                ' carrying the same token.
                Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/series/" + seriesId + "/episodes?page=" + i.ToString
                Dim authentication As String = "Bearer " + apiToken
                Dim client As New System.Net.WebClient
                Dim reply As Byte()

                Try
                    client.Headers("content-type") = "application/json"
                    client.Headers("Authorization") = authentication
                    reply = client.DownloadData(apiUrl)

                    Dim jEpisodesList As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(reply))

                    ' The server's last page number replaces the starting 1, so the loop condition
                    ' above knows how many pages to request.
                    lastPage = jEpisodesList.SelectToken("links").SelectToken("last")

                    Dim jData = jEpisodesList.SelectToken("data")

                    ' SelectToken returns Nothing when a field is absent, so each field below is
                    ' checked with IsNothing and given a default, keeping later string work from
                    ' meeting Nothing.
                    For Each jsonEpisode As JObject In jData
                        Dim newEpisode As New Episode

                        newEpisode.airedEpisodeNumber = jsonEpisode.SelectToken("airedEpisodeNumber")
                        If IsNothing(newEpisode.airedEpisodeNumber) Then
                            newEpisode.airedEpisodeNumber = ""
                        End If

                        newEpisode.airedSeason = jsonEpisode.SelectToken("airedSeason")
                        'Fix: null iniciar aired season
                        If IsNothing(newEpisode.airedSeason) Then
                            newEpisode.airedSeason = "0"

                            'Fix: Episode from special is not 0, ... is 1!
                        ElseIf Not newEpisode.airedSeason = "0" And newEpisode.airedEpisodeNumber = 0 Then
                            newEpisode.airedSeason = "0"

                        End If
                        newEpisode.episodeName = jsonEpisode.SelectToken("episodeName")
                        'Fix: Unnamed
                        If IsNothing(newEpisode.episodeName) Then
                            newEpisode.episodeName = ""
                        End If

                        newEpisode.firstAired = jsonEpisode.SelectToken("firstAired")
                        If IsNothing(newEpisode.firstAired) Then
                            newEpisode.firstAired = ""
                        End If

                        newEpisode.id = jsonEpisode.SelectToken("id")
                        If IsNothing(newEpisode.id) Then
                            newEpisode.id = ""
                        End If

                        newEpisode.lastUpdated = jsonEpisode.SelectToken("lastUpdated")
                        If IsNothing(newEpisode.lastUpdated) Then
                            newEpisode.lastUpdated = ""
                        End If

                        newEpisode.overview = jsonEpisode.SelectToken("overview")
                        If IsNothing(newEpisode.overview) Then
                            newEpisode.overview = ""
                        End If


                        'Add Comes from other api, must be in empty in default
                        newEpisode.guestStars = ""
                        newEpisode.directors = ""
                        newEpisode.writers = ""
                        newEpisode.filename = ""
                        newEpisode.imdbId = ""
                        newEpisode.siteRating = ""
                        newEpisode.siteRatingCount = ""

                        newEpisode.absoluteNumber = jsonEpisode.SelectToken("absoluteNumber")
                        If IsNothing(newEpisode.absoluteNumber) Then
                            newEpisode.absoluteNumber = "0"
                        End If

                        toReturn.Add(newEpisode)

                    Next

                    client.Dispose()
                    i += 1
                Catch ex As Exception
                    ' Returning Nothing rather than the partial list makes callers treat the whole
                    ' fetch as failed.
                    toReturn = Nothing
                    visuals.showError("3", ex)
                    Return toReturn
                End Try
            Else
                morePages = False
            End If

        End While

        ' Finds the highest season number, skipping specials; starting at 1 means buckets 0 and 1
        ' always exist, even for a series with only specials.
        Dim lastSeasonNo As Integer = 1
        Dim seasons As New List(Of Season)
        For Each e As Episode In toReturn
            If e.airedSeason = "0" Then
            ElseIf e.airedSeason > lastSeasonNo Then
                lastSeasonNo = e.airedSeason
            End If

        Next

        ' One bucket per season number from 0 up to the highest, so a bucket's index equals its
        ' season number; with seasons 0, 1 and 3 present, four buckets are made and bucket 2 stays
        ' empty.
        For seasonIndex As Integer = 0 To lastSeasonNo
            Dim newSeason As New Season
            Dim newEpList As New List(Of Episode)
            newSeason.ep = newEpList

            seasons.Add(newSeason)
        Next

        ' Each episode goes into the bucket at its season index; bucket 0 holds the specials,
        ' including episodes moved there above.
        For Each e As Episode In toReturn
            If e.airedSeason = 0 Then
                seasons.Item(0).ep.Add(e)
            Else
                seasons.Item(e.airedSeason).ep.Add(e)
            End If
        Next

        For Each s As Season In seasons
            ' Sorting uses Episode's own default comparison, so the order within a season depends
            ' on how Episode compares.
            s.ep.Sort()
        Next

        ' Flattening the buckets in index order gives specials first, then seasons 1, 2, 3 and so
        ' on, each in sorted order.
        Dim toReturn2 As New List(Of Episode)
        For Each s As Season In seasons
            For Each e As Episode In s.ep
                toReturn2.Add(e)
            Next
        Next

        toReturn = toReturn2
        Return toReturn

    End Function

    ''' <summary>
    ''' Fetches one episode's detail record and writes directors, filename, guest stars, imdbId,
    ''' overview, site rating, rating count and writers onto the Episode passed in, then returns
    ''' that same object. The argument is changed in place, so callers see the new values even
    ''' without using the result. With no token it returns the episode unchanged; any exception
    ''' shows an error and returns Nothing, which callers read as a failed merge.
    ''' </summary>
    Public Function mergeExtraEpisodeFromJson(ByVal episode As Episode) As Episode
        If apiToken = "" Then apiToken = getToken()
        'If the token isn't getted, return nothing
        If apiToken = "" Then
            visuals.showError("3", "Failed to get token in mergeExtraEpisodeFromJson")
            Return episode
        End If

        Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/episodes/" + episode.id
        Dim authentication As String = "Bearer " + apiToken
        Dim client As New System.Net.WebClient
        Dim reply As Byte()

        Try

            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = authentication
            reply = client.DownloadData(apiUrl)

            Dim thisResponse As String = System.Text.Encoding.UTF8.GetString(reply)

            client.Dispose()

            Dim apiReply As JObject = JObject.Parse(thisResponse)

            With episode
                ' A JSON array's ToString gives indented text such as [ "A", "B" ] over several
                ' lines; removing brackets and quotes, splitting on commas, trimming each part and
                ' rejoining turns it into "A,B", and an empty array ends as an empty string.
                Dim data As String = apiReply.SelectToken("data").SelectToken("directors").ToString
                If IsNothing(data) Then
                    .directors = ""
                Else
                    data = data.Replace("[", "").Replace("]", "")
                    data = data.Replace("""", "")
                    data = String.Join(",", data.Split(","c).Select(Function(n) n.Trim))
                    .directors = data
                End If

                ' Plain fields are copied as their token text; a JSON null value turns into an
                ' empty string through ToString.
                data = apiReply.SelectToken("data").SelectToken("filename").ToString
                If IsNothing(data) Then
                    .filename = ""
                Else
                    .filename = data
                End If

                ' Guest stars are an array and are flattened the same way as directors.
                data = apiReply.SelectToken("data").SelectToken("guestStars").ToString
                If IsNothing(data) Then
                    .guestStars = ""
                Else
                    data = data.Replace("[", "").Replace("]", "")
                    data = data.Replace("""", "")
                    data = String.Join(",", data.Split(","c).Select(Function(n) n.Trim))
                    .guestStars = data
                End If

                data = apiReply.SelectToken("data").SelectToken("imdbId").ToString
                If IsNothing(data) Then
                    .imdbId = ""
                Else
                    .imdbId = data
                End If

                data = apiReply.SelectToken("data").SelectToken("overview").ToString
                If IsNothing(data) Then
                    .overview = ""
                Else
                    .overview = data
                End If

                data = apiReply.SelectToken("data").SelectToken("siteRating").ToString
                If IsNothing(data) Then
                    .siteRating = ""
                Else
                    .siteRating = data
                End If

                data = apiReply.SelectToken("data").SelectToken("siteRatingCount").ToString
                If IsNothing(data) Then
                    .siteRatingCount = ""
                Else
                    .siteRatingCount = data
                End If

                ' Writers are flattened the same way as directors.
                data = apiReply.SelectToken("data").SelectToken("writers").ToString
                If IsNothing(data) Then
                    .writers = ""
                Else
                    data = data.Replace("[", "").Replace("]", "")
                    data = data.Replace("""", "")
                    data = String.Join(",", data.Split(","c).Select(Function(n) n.Trim))
                    .writers = data
                End If

            End With
        Catch ex As Exception
            visuals.showError("2", ex)
            Return Nothing
        End Try

        Return episode
    End Function

    ''' <summary>
    ''' Fetches one series record and copies its fields onto a new Serie, with missing optional
    ''' fields set to empty strings and genre flattened to a comma list. It returns Nothing only
    ''' when id or seriesName is missing. No token gives an empty Serie, and a request or parse
    ''' failure shows an error and returns whatever was filled before it.
    ''' </summary>
    Public Function getSerieFromJson(ByVal seriesId As String) As Serie

        Dim toReturn As New Serie

        'Check for token
        If apiToken = "" Then apiToken = getToken()

        'If the token isn't getted, return nothing
        If apiToken = "" Then Return toReturn

        Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/series/" + seriesId
        Dim authentication As String = "Bearer " + apiToken
        Dim client As New System.Net.WebClient
        Dim reply As Byte()

        Try
            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = authentication
            reply = client.DownloadData(apiUrl)

            Dim thisResponse As String = System.Text.Encoding.UTF8.GetString(reply)

            client.Dispose()

            Dim apiReply As JObject = JObject.Parse(thisResponse)


            With toReturn
                ' id and seriesName are required: without either, the reply is not used as a
                ' series and callers get Nothing.
                .id = apiReply.SelectToken("data").SelectToken("id")
                If IsNothing(.id) Then Return Nothing
                .seriesName = apiReply.SelectToken("data").SelectToken("seriesName")
                If IsNothing(.seriesName) Then Return Nothing
                .banner = apiReply.SelectToken("data").SelectToken("banner")
                If IsNothing(.banner) Then .banner = ""
                .status = apiReply.SelectToken("data").SelectToken("status")
                If IsNothing(.status) Then .status = ""
                .firstAired = apiReply.SelectToken("data").SelectToken("firstAired")
                If IsNothing(.firstAired) Then .firstAired = ""
                .network = apiReply.SelectToken("data").SelectToken("network")
                If IsNothing(.network) Then .network = ""
                .runtime = apiReply.SelectToken("data").SelectToken("runtime")
                If IsNothing(.runtime) Then .runtime = ""
                .overview = apiReply.SelectToken("data").SelectToken("overview")
                If IsNothing(.overview) Then .overview = ""
                .lastUpdated = apiReply.SelectToken("data").SelectToken("lastUpdated")
                If IsNothing(.lastUpdated) Then .lastUpdated = ""
                .airsDayOfWeek = apiReply.SelectToken("data").SelectToken("airsDayOfWeek")
                If IsNothing(.airsDayOfWeek) Then .airsDayOfWeek = ""
                .airsTime = apiReply.SelectToken("data").SelectToken("airsTime")
                If IsNothing(.airsTime) Then .airsTime = ""
                .rating = apiReply.SelectToken("data").SelectToken("rating")
                If IsNothing(.rating) Then .rating = ""
                .imdbId = apiReply.SelectToken("data").SelectToken("imdbId")
                If IsNothing(.imdbId) Then .imdbId = ""
                .siteRating = apiReply.SelectToken("data").SelectToken("siteRating")
                If IsNothing(.siteRating) Then .siteRating = ""
                .siteRatingCount = apiReply.SelectToken("data").SelectToken("siteRatingCount")
                If IsNothing(.siteRatingCount) Then .siteRatingCount = ""

                ' Genre is an array flattened like episode directors, so ["Drama", "Comedy"]
                ' becomes "Drama,Comedy".
                Dim data As String = apiReply.SelectToken("data").SelectToken("genre").ToString
                If IsNothing(data) Then
                    .genre = ""
                Else
                    data = data.Replace("[", "").Replace("]", "")
                    data = data.Replace("""", "")
                    data = String.Join(",", data.Split(","c).Select(Function(n) n.Trim))
                    .genre = data
                End If

            End With


        Catch ex As Exception
            visuals.showError("1", ex)
        End Try

        Return toReturn

    End Function

    ''' <summary>
    ''' Fetches a series' actors and maps each to classActors with empty strings for missing fields.
    ''' It uses apiToken as it stands without calling getToken, so it relies on an earlier call
    ''' having fetched one. Any failure shows an error and returns Nothing, which the update worker
    ''' uses to keep the stored actors.
    ''' </summary>
    Public Function getActorsFromJson(ByVal serieId As String) As List(Of classActors)

        Dim toReturn As New List(Of classActors)

        Try
            Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/series/" + serieId + "/actors"
            Dim client As New System.Net.WebClient
            Dim reply As Byte()

            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = ("Bearer " + apiToken)
            reply = client.DownloadData(apiUrl)
            client.Dispose()

            Dim jActorsList As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(reply))

            Dim jData = jActorsList.SelectToken("data")

            For Each jsonActor As JObject In jData
                Dim newActor As New classActors
                With newActor
                    .id = jsonActor.SelectToken("id")
                    If IsNothing(.id) Then .id = ""
                    .name = jsonActor.SelectToken("name")
                    If IsNothing(.name) Then .name = ""
                    .role = jsonActor.SelectToken("role")
                    If IsNothing(.role) Then .role = ""
                    .image = jsonActor.SelectToken("image")
                    If IsNothing(.image) Then .image = ""
                End With
                toReturn.Add(newActor)
            Next

            Return toReturn

        Catch ex As Exception
            visuals.showError("No actors on serie: " + serieId, ex)
            Return Nothing
        End Try

    End Function

    'Getting images for posters and score
    Public Function getImagesFromJson(ByVal serieId As String, ByVal type As String) As List(Of String)

        'Check for token
        If apiToken = "" Then apiToken = getToken()

        Dim toReturn As New List(Of String)

        Try
            Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/series/" + serieId + "/images/query?keyType=" + type
            Dim client As New System.Net.WebClient
            Dim reply As Byte()

            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = ("Bearer " + apiToken)
            reply = client.DownloadData(apiUrl)

            Dim bannerList As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(reply))

            Dim jData = bannerList.SelectToken("data")

            For Each jsonBanner As JObject In jData
                Dim bannerName As String = jsonBanner.SelectToken("fileName")

                If Not IsNothing(bannerName) Then
                    Dim typeImage As String = ""
                    If type = "series" Or type = "season" Then
                        typeImage = readLineTextFile(fileConfig, 67) + "_cache/"
                    End If
                    toReturn.Add(typeImage + bannerName)
                End If
            Next

            client.Dispose()

        Catch ex As Exception
            visuals.showError("Failed getting images for " + fileCommand.getSerie(serieId).seriesName + " Type: " + type, ex)
        End Try


        Return toReturn

    End Function

    '/////////////////////////////////////////////////////////////////////////////
    'UPDATE DATABASE
    Public Sub updateDatabase()
        ' The loading screen is shown first, and the worker starts only when the main form is not
        ' updating and the worker is neither busy nor cancelling, so a second call during an
        ' update does not start another.
        frm_main.showLoadingScreen(True, True, "left")

        If Not frm_main.updating And Not bWorker_updateDatabase.CancellationPending And Not bWorker_updateDatabase.IsBusy Then
            frm_main.prg_wait.Value = 0
            bWorker_updateDatabase.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach this worker's DoWork, ProgressChanged and
    ''' RunWorkerCompleted handlers.
    ''' </summary>
    Public WithEvents bWorker_updateDatabase As New BackgroundWorker

    ''' <summary>
    ''' For each stored series, fetches the server copy and, when its lastUpdated is higher,
    ''' rebuilds the series from it while carrying over user data, the stored actors if their fetch
    ''' fails, and per-episode extras and viewing state. Series whose fetch returns Nothing get a
    ''' line in data\errorLog.txt instead. Progress is reported once per series, whether or not it
    ''' changed.
    ''' </summary>
    Private Sub bWorker_updateDatabaseDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bWorker_updateDatabase.DoWork

        ' Must be true before ReportProgress is called below, or that call throws.
        bWorker_updateDatabase.WorkerReportsProgress = True

        Dim iProgress As Integer = 0

        For Each u As Serie In fileCommand.seriesList
            Dim updatedSerie As Serie = getSerieFromJson(u.id)

            If Not IsNothing(updatedSerie) Then

                'Check if is updated
                If u.lastUpdated < updatedSerie.lastUpdated Then

                    'Check if system can put show updated
                    If fileCommand.readLineTextFile(visuals.fileConfig, 26).ToLower = "true" Then
                        tempSeriesUpdated.Add(u)
                    End If

                    'Manteining important user data
                    Dim newSerie As Serie = updatedSerie

                    ' newSerie refers to the same object as updatedSerie, so these user fields,
                    ' set through newSerie, end up in the object that is saved.
                    newSerie.arquived = u.arquived
                    newSerie.userLink1 = u.userLink1
                    newSerie.userLink2 = u.userLink2
                    newSerie.comments = u.comments
                    newSerie.seriesPath = u.seriesPath


                    'Getting updated actors
                    Dim updatedActors As List(Of classActors) = getActorsFromJson(u.id)
                    ' A failed actor fetch keeps the stored actors.
                    If Not IsNothing(updatedActors) Then
                        newSerie.actors = updatedActors
                    Else
                        newSerie.actors = u.actors
                    End If

                    'Merging genre
                    newSerie.genre = updatedSerie.genre

                    'Updating episodes
                    Dim updatedEpList As List(Of Episode) = getEpisodeListFromJson(u.id)
                    If Not IsNothing(updatedEpList) Then

                        'Setting other data from old episodes
                        For Each oldEp In u.episodes
                            ' Each stored episode is compared with every fetched one. A matching
                            ' id keeps the user's viewed flag, comments and file path, and the
                            ' extras come either from a fresh detail fetch, when the server copy
                            ' is newer, or from the stored episode.
                            For Each uEp In updatedEpList
                                If oldEp.id = uEp.id Then
                                    If oldEp.lastUpdated < uEp.lastUpdated Then
                                        Dim mergeEpisode As Episode = mergeExtraEpisodeFromJson(uEp)
                                        If Not IsNothing(mergeEpisode) Then
                                            uEp.guestStars = mergeEpisode.guestStars
                                            uEp.directors = mergeEpisode.directors
                                            uEp.writers = mergeEpisode.writers
                                            uEp.filename = mergeEpisode.filename
                                            uEp.imdbId = mergeEpisode.imdbId
                                            uEp.siteRating = mergeEpisode.siteRating
                                            uEp.siteRatingCount = mergeEpisode.siteRatingCount
                                            uEp.overview = mergeEpisode.overview
                                        Else
                                            ' A failed merge stores a low lastUpdated, so on a
                                            ' later update the stored value compares lower than
                                            ' the server's and the merge is tried again; the
                                            ' failure is logged, and logging errors are ignored.
                                            uEp.lastUpdated = "1"

                                            Try
                                                Dim errorLogger As New System.IO.StreamWriter(Application.StartupPath + "\data\errorLog.txt", True)
                                                errorLogger.WriteLine(Now + "- Error: Failed merge episode """ + oldEp.episodeName + """ from serie """ + u.seriesName + """")
                                                errorLogger.Close()
                                            Catch ex As Exception

                                            End Try
                                        End If
                                    Else
                                        uEp.guestStars = oldEp.guestStars
                                        uEp.directors = oldEp.directors
                                        uEp.writers = oldEp.writers
                                        uEp.filename = oldEp.filename
                                        uEp.imdbId = oldEp.imdbId
                                        uEp.siteRating = oldEp.siteRating
                                        uEp.siteRatingCount = oldEp.siteRatingCount
                                        uEp.overview = oldEp.overview
                                    End If

                                    uEp.viewed = oldEp.viewed
                                    uEp.comments = oldEp.comments
                                    uEp.filePath = oldEp.filePath

                                Else
                                    ' For a non-matching pair the whole stored list is searched;
                                    ' only an episode absent from it gets fresh user data, with
                                    ' specials marked viewed and others unviewed. The search
                                    ' repeats for each non-matching pair with the same outcome.
                                    Dim exist As Boolean = False
                                    For Each oldE In u.episodes
                                        If oldE.id = uEp.id Then
                                            exist = True
                                        End If
                                    Next
                                    If exist = False Then
                                        If Not uEp.airedSeason = 0 Then
                                            uEp.viewed = "false"
                                            uEp.comments = ""
                                            uEp.filePath = ""
                                        Else
                                            uEp.viewed = "true"
                                            uEp.comments = ""
                                            uEp.filePath = ""
                                        End If

                                    End If
                                End If
                            Next
                        Next

                        ' The fetched list replaces the stored one, so stored episodes no longer
                        ' on the server are dropped.
                        newSerie.episodes = updatedEpList

                    End If

                    'When update the banners needs to be update!
                    If Not u.banner = updatedSerie.banner Then

                        'Delete old banner on folder
                        If Not newSerie.banner = "" Then
                            ' newSerie.banner here is the new banner name, since newSerie is
                            ' updatedSerie; the old file is found from the stored name and deleted
                            ' only if getBannerPath keeps it inside the series folder.
                            Dim oldBannerPath As String = getBannerPath(u.id, u.banner)
                            If Not IsNothing(oldBannerPath) AndAlso System.IO.File.Exists(oldBannerPath) Then
                                My.Computer.FileSystem.DeleteFile(oldBannerPath)
                            End If
                        End If

                        'Downlowd new banner
                        Try
                            ' The new path gets the same check, and a path outside the folder
                            ' throws so that the catch below clears the banner, as any failed
                            ' download also does.
                            Dim bannerPath As String = getBannerPath(u.id, updatedSerie.banner)
                            If IsNothing(bannerPath) Then
                                Throw New ArgumentException("Banner path outside series folder")
                            End If

                            Dim wc As New System.Net.WebClient

                            'Create subfolders
                            My.Computer.FileSystem.CreateDirectory(System.IO.Path.GetDirectoryName(bannerPath))

                            wc.DownloadFile(readLineTextFile(fileConfig, 67) + updatedSerie.banner, bannerPath)
                            wc.Dispose()
                        Catch ex As Exception
                            newSerie.banner = ""
                        End Try

                    End If

                    ' Only the local reference is cleared; the merged object is still updatedSerie
                    ' and is written next.
                    newSerie = Nothing

                    'Update data
                    fileCommand.writeSerieToXml(updatedSerie)
                End If
            Else
                'Cant find serieId, fail to get data from serie!
                Try
                    ' A series whose server fetch gave Nothing is logged with a timestamp and
                    ' skipped; a failure to log is ignored so the loop goes on.
                    Dim errorLogger As New System.IO.StreamWriter(Application.StartupPath + "\data\errorLog.txt", True)
                    errorLogger.WriteLine(Now + "- Error: Failed to update serie: " + u.seriesName)
                    errorLogger.Close()
                Catch ex As Exception

                End Try
            End If


            iProgress += 1
            ' Percentage of series done, with the Double result rounded to Integer: 3 of 8 gives
            ' 37.5 and reports 38, and the last series always reports 100. An empty list never
            ' enters the loop, so nothing is divided.
            bWorker_updateDatabase.ReportProgress((iProgress * 100) / fileCommand.seriesList.Count)
        Next
    End Sub
    Private Sub bWorker_updateDatabaseProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bWorker_updateDatabase.ProgressChanged
        frm_main.lbl_wait.Text = fileCommand.readLineTextFile(visuals.langPath, 17) + ": " + e.ProgressPercentage.ToString + "%"

        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage
    End Sub
    Private Sub bWorker_updateDatabaseWorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_updateDatabase.RunWorkerCompleted
        frm_main.showLoadingScreen(False, False, "left")

        'Clean tmp
        If fileCommand.readLineTextFile(visuals.fileConfig, 26).ToLower = "true" Then
            formSeriesUpdated.showSeriesUpdated()

            formSeriesUpdated.Show()
        Else
            tempSeriesUpdated.Clear()

        End If

        visuals.drawSeriesList(visuals.sortType, visuals.seeArchived, visuals.sortText, True)
    End Sub

    ''' <summary>
    ''' Fetches the chosen series on the calling thread before starting the worker, so the add form
    ''' closes only after that request ends. Nothing happens while an add is already running, which
    ''' keeps tempAddSerie from being replaced mid-add.
    ''' </summary>
    Public Sub addSerie(ByVal serieId As String)
        If Not bWorker_addSerie.IsBusy Then
            tempAddSerie = getSerieFromJson(serieId)

            form_addSeries.Close()

            frm_main.showLoadingScreen(True, True, "left")
            frm_main.prg_wait.Value = 0

            bWorker_addSerie.RunWorkerAsync()

        End If
    End Sub

    Public WithEvents bWorker_addSerie As New BackgroundWorker
    ''' <summary>
    ''' Fetches episodes and actors for tempAddSerie and sets empty user data. It then merges each
    ''' episode's details while reporting progress per episode, downloads the banner and writes the
    ''' series. If the series or its episode list is Nothing it shows a language message and writes
    ''' nothing.
    ''' </summary>
    Private Sub bWorker_addSerieDoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bWorker_addSerie.DoWork

        bWorker_addSerie.WorkerReportsProgress = True

        Dim iProgress As Integer = 0
        'Getting serie episodes
        Dim episodes As List(Of Episode) = Nothing
        If Not IsNothing(tempAddSerie) Then
            episodes = getEpisodeListFromJson(tempAddSerie.id)
            Dim actors As List(Of classActors) = getActorsFromJson(tempAddSerie.id)

            tempAddSerie.episodes = episodes
            tempAddSerie.actors = actors
        End If

        ' episodes stays Nothing both when tempAddSerie is Nothing and when the episode fetch
        ' failed, so this one test covers both cases.
        If IsNothing(tempAddSerie) Or IsNothing(episodes) Then
            MsgBox(fileCommand.readLineTextFile(visuals.langPath, 76))
        Else

            With tempAddSerie
                .arquived = "false"
                .userLink1 = ""
                .userLink2 = ""
                .comments = ""
                .seriesPath = ""
            End With


            For Each ep As Episode In tempAddSerie.episodes
                iProgress += 1
                ' Progress is per episode, so the first of 10 reports 10; an empty episode list
                ' skips the loop and never divides by zero.
                bWorker_addSerie.ReportProgress((iProgress * 100) / tempAddSerie.episodes.Count)

                'If is special, add viewed automacly
                ' A failed detail request gives Nothing, and the episode is kept as listed.
                Dim newEp As Episode = If(mergeExtraEpisodeFromJson(ep), ep)
                ' newEp is the same object as ep, because the merge returns its argument, so these
                ' values land on the episode inside tempAddSerie.episodes; specials start as
                ' viewed.
                If newEp.airedSeason = "0" Then
                    newEp.viewed = "true"
                    newEp.comments = ""
                    newEp.filePath = ""
                Else
                    newEp.viewed = "false"
                    newEp.comments = ""
                    newEp.filePath = ""
                End If

                ' Clearing the local reference removes nothing; the episode stays in the list.
                newEp = Nothing

            Next

            'Refreshing banner
            If Not tempAddSerie.banner = "" Then
                ' Delete and download use the same path, so any file already there for this banner
                ' name is replaced.
                Dim oldBannerPath As String = getBannerPath(tempAddSerie.id, tempAddSerie.banner)
                If Not IsNothing(oldBannerPath) AndAlso System.IO.File.Exists(oldBannerPath) Then
                    My.Computer.FileSystem.DeleteFile(oldBannerPath)
                End If
            End If

            'Downlowd new banner
            Try
                ' A path escaping the series folder, or any download failure, ends in the catch
                ' and leaves the series with an empty banner.
                Dim bannerPath As String = getBannerPath(tempAddSerie.id, tempAddSerie.banner)
                If IsNothing(bannerPath) Then
                    Throw New ArgumentException("Banner path outside series folder")
                End If

                Dim wc As New System.Net.WebClient

                'Create subfolders
                My.Computer.FileSystem.CreateDirectory(System.IO.Path.GetDirectoryName(bannerPath))

                wc.DownloadFile(readLineTextFile(fileConfig, 67) + tempAddSerie.banner, bannerPath)
                wc.Dispose()
            Catch ex As Exception
                tempAddSerie.banner = ""
            End Try

            ' Written whether or not the banner download worked.
            fileCommand.writeSerieToXml(tempAddSerie)


        End If

    End Sub
    Private Sub bWorker_addSerieProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bWorker_addSerie.ProgressChanged
        frm_main.lbl_wait.Text = fileCommand.readLineTextFile(visuals.langPath, 40) + ": " + e.ProgressPercentage.ToString + "%"

        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage
    End Sub
    Private Sub bWorker_addSerieWorkCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bWorker_addSerie.RunWorkerCompleted
        'Add config

        ' With no series fetched there is nothing to configure.
        If Not IsNothing(tempAddSerie) Then
            Dim pathToSave As String = Application.StartupPath + "\data\series\" + tempAddSerie.id + "\"


            Try

                ' False overwrites any earlier config for this id; the file is named after the id.
                Dim serieConfigWriter As New System.IO.StreamWriter(pathToSave + tempAddSerie.id + ".cfg", False)

                If fileCommand.readLineTextFile(visuals.fileConfig, 27).ToLower = "true" Then
                    ' The prompts appear in order and each answer becomes one line: three
                    ' true/false lines, then the name offered with spaces as semicolons, then a
                    ' free text line.
                    serieConfigWriter.WriteLine(IIf(MsgBox(fileCommand.readLineTextFile(visuals.langPath, 50) + "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes, "true", "false") + vbNewLine +
                                        IIf(MsgBox(fileCommand.readLineTextFile(visuals.langPath, 51) + "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes, "true", "false") + vbNewLine +
                                        IIf(MsgBox(fileCommand.readLineTextFile(visuals.langPath, 124) + "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes, "true", "false") + vbNewLine +
                                        InputBox(fileCommand.readLineTextFile(visuals.langPath, 53) + "?", , tempAddSerie.seriesName.Replace(" ", ";")) + vbNewLine +
                                        InputBox(fileCommand.readLineTextFile(visuals.langPath, 54) + "?"))
                Else
                    ' Spaces in the name become semicolons, so Some Show is written as Some;Show,
                    ' and the last line is empty.
                    serieConfigWriter.WriteLine("false" + vbNewLine +
                                        "false" + vbNewLine +
                                        "true" + vbNewLine +
                                        tempAddSerie.seriesName.Replace(" ", ";") + vbNewLine + "")
                End If

                serieConfigWriter.Close()

            Catch ex As Exception
                visuals.showError("add serie create serieConfg", ex)
            End Try
        End If

        frm_main.showLoadingScreen(False, False, "left")
        visuals.drawSeriesList(visuals.sortType, visuals.seeArchived, visuals.sortText, True)
    End Sub

    ''' <summary>
    ''' Resolves a banner name to a full path inside the series folder under data\series, turning
    ''' forward slashes into backslashes. If the resolved path does not start with that folder
    ''' (compared without case) or resolving throws, it returns Nothing, and callers then neither
    ''' delete nor download. For id 100, graphical/100-1.jpg resolves under ...\data\series\100\,
    ''' ../../x.jpg resolves above it and gives Nothing, and a null or empty banner gives the folder
    ''' itself.
    ''' </summary>
    Private Function getBannerPath(ByVal serieId As String, ByVal banner As String) As String
        Try
            Dim baseFolder As String = System.IO.Path.GetFullPath(Application.StartupPath + "\data\series\" + serieId + "\")
            ' GetFullPath removes .. segments before the check, so the prefix test sees the real
            ' target.
            Dim fullPath As String = System.IO.Path.GetFullPath(baseFolder + If(banner, "").Replace("/", "\"))
            If Not fullPath.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) Then Return Nothing
            Return fullPath
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Searches series by name and maps each hit to a serieName with empty strings for missing
    ''' fields. No token, or any failure, returns Nothing; a failure first shows an error.
    ''' </summary>
    Public Function getSeriesByName(ByVal varSerieName As String) As List(Of serieName)
        'Check for token
        If apiToken = "" Then apiToken = getToken()

        'If the token isn't getted, Mesage error
        If apiToken = "" Then Return Nothing

        Try
            ' EscapeDataString encodes spaces and characters such as & and =, so the whole name
            ' stays one query value; a space becomes %20, and Nothing is sent as an empty name.
            Dim apiUrl As String = readLineTextFile(fileConfig, 66) + "/search/series?name=" + Uri.EscapeDataString(If(varSerieName, ""))
            Dim authentication As String = "Bearer " + apiToken
            Dim client As New System.Net.WebClient
            Dim reply As Byte()

            client.Headers("content-type") = "application/json"
            client.Headers("Authorization") = authentication
            reply = client.DownloadData(apiUrl)

            Dim results As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(reply))

            Dim jData = results.SelectToken("data")
            Dim result As New List(Of serieName)

            For Each jsonSerie As JObject In jData
                Dim newSerie As New serieName

                newSerie.banner = jsonSerie.SelectToken("banner")
                If IsNothing(newSerie.banner) Then newSerie.banner = ""
                newSerie.firstAired = jsonSerie.SelectToken("firstAired")
                If IsNothing(newSerie.firstAired) Then newSerie.firstAired = ""
                newSerie.id = jsonSerie.SelectToken("id")
                If IsNothing(newSerie.id) Then newSerie.id = ""
                newSerie.network = jsonSerie.SelectToken("network")
                If IsNothing(newSerie.network) Then newSerie.network = ""
                newSerie.overview = jsonSerie.SelectToken("overview")
                If IsNothing(newSerie.overview) Then newSerie.overview = ""
                newSerie.seriesName = jsonSerie.SelectToken("seriesName")
                If IsNothing(newSerie.seriesName) Then newSerie.seriesName = ""
                newSerie.status = jsonSerie.SelectToken("status")
                If IsNothing(newSerie.status) Then newSerie.status = ""

                result.Add(newSerie)
            Next

            client.Dispose()

            Return result

        Catch ex As Exception
            visuals.showError("999", ex)
            Return Nothing
        End Try
    End Function

End Module
