' Stand-in for the online services the program calls, which can't be reached here: the TV
' database API and its image host, the movie database API and its poster host, and the feeds
' (the program's news feed, a series feed and a news feed). It answers from catalogue\catalogue.json
' and serves the images under catalogue\images. Usage: mono SOv5.Stubs.exe <port> [<pid>]: given the
' id of the process that started it, it ends when that process ends.
Imports System.Net
Imports Newtonsoft.Json.Linq

Module Stub
    Private catalogue As JObject
    Private dataPath As String
    Private baseUrl As String

    Sub Main(args As String())
        dataPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogue")
        catalogue = JObject.Parse(IO.File.ReadAllText(IO.Path.Combine(dataPath, "catalogue.json")))
        baseUrl = "http://127.0.0.1:" & args(0) & "/"
        If args.Length > 1 Then
            ' Mono can't wait for a process it didn't start, so the owner is looked for each second.
            Dim watcher As New Threading.Thread(Sub()
                                                    Do While Diagnostics.Process.GetProcesses().Any(Function(p) p.Id = CInt(args(1)))
                                                        Threading.Thread.Sleep(1000)
                                                    Loop
                                                    Environment.Exit(0)
                                                End Sub) With {.IsBackground = True}
            watcher.Start()
        End If
        Dim listener As New HttpListener()
        listener.Prefixes.Add(baseUrl)
        listener.Start()
        Console.WriteLine("Stand-in listening on " & baseUrl)
        Do
            Dim context = listener.GetContext()
            Try
                handle(context)
            Catch ex As Exception
                reply(context, 500, New JObject From {{"Error", ex.Message}})
            End Try
        Loop
    End Sub

    Private Sub handle(context As HttpListenerContext)
        Dim path As String = context.Request.Url.AbsolutePath
        Dim query = context.Request.QueryString
        If path.StartsWith("/tvdb/") Then
            tvdb(context, path.Substring(6).Split("/"c), query)
        ElseIf path.StartsWith("/banners/episodes/") Then
            ' Episode pictures: the same blank placeholder for each one the episodes name.
            If catalogue("tvdb").SelectMany(Function(s) episodes(s)).Any(Function(ep) "/banners/" & CStr(ep("filename")) = path) Then
                sendFile(context, "episode.jpg")
            Else
                reply(context, 404, New JObject From {{"Error", "Not found"}})
            End If
        ElseIf path.StartsWith("/files/") Then
            releaseFile(context, path.Substring(7))
        ElseIf path.StartsWith("/banners/") Then
            sendFile(context, path.Substring(9).Replace("_cache/", ""))
        ElseIf path.StartsWith("/t/p/w154/") Then
            sendFile(context, path.Substring(10))
        ElseIf path.StartsWith("/tmdb/") Then
            ' Any non-empty api_key is accepted, unlike the real movie database service, which
            ' rejects keys it does not know with 401.
            If String.IsNullOrEmpty(query("api_key")) Then
                reply(context, 401, New JObject From {{"status_message", "Invalid API key"}})
            Else
                tmdb(context, path.Substring(6), query)
            End If
        ElseIf path.StartsWith("/feeds/") Then
            feed(context, path.Substring(7))
        Else
            reply(context, 404, New JObject From {{"Error", "Not found"}})
        End If
    End Sub

#Region "TV database"
    Private Sub tvdb(context As HttpListenerContext, parts As String(), query As Specialized.NameValueCollection)
        If parts(0) = "login" Then
            Dim body = JObject.Parse(New IO.StreamReader(context.Request.InputStream).ReadToEnd())
            ' Any non-empty apikey gets a token here, unlike the real TV database service, which
            ' rejects keys it does not know.
            If String.IsNullOrEmpty(CStr(body("apikey"))) Then
                reply(context, 401, New JObject From {{"Error", "API Key Required"}})
            Else
                reply(context, 200, New JObject From {{"token", newToken()}})
            End If
            Return
        End If
        Dim auth As String = If(context.Request.Headers("Authorization"), "")
        If Not auth.StartsWith("Bearer ") OrElse Not validToken(auth.Substring(7)) Then
            reply(context, 401, New JObject From {{"Error", "Not Authorized"}})
            Return
        End If

        Select Case parts(0)
            Case "refresh_token"
                reply(context, 200, New JObject From {{"token", newToken()}})
            Case "search"
                Dim found As New JArray(From s In catalogue("tvdb") Where CStr(s("seriesName")).ToLower.Contains(If(query("name"), "").ToLower)
                                        Select New JObject From {{"id", s("id")}, {"seriesName", s("seriesName")}, {"banner", s("banner")},
                                            {"firstAired", s("firstAired")}, {"network", s("network")}, {"overview", s("overview")}, {"status", s("status")}})
                If found.Count = 0 Then
                    reply(context, 404, New JObject From {{"Error", "Resource not found"}})
                Else
                    reply(context, 200, New JObject From {{"data", found}})
                End If
            Case "series"
                Dim serie = catalogue("tvdb").FirstOrDefault(Function(s) CStr(s("id")) = parts(1))
                If serie Is Nothing Then
                    reply(context, 404, New JObject From {{"Error", "ID: " & parts(1) & " not found"}})
                ElseIf parts.Length = 2 Then
                    Dim data As New JObject(CType(serie, JObject).Properties.Where(Function(p) Not {"seasons", "crew", "actors", "images"}.Contains(p.Name)))
                    reply(context, 200, New JObject From {{"data", data}})
                ElseIf parts(2) = "episodes" Then
                    Dim all = episodes(serie)
                    Dim page As Integer = If(query("page"), "1")
                    Dim last As Integer = Math.Max(1, Math.Ceiling(all.Count / 100))
                    Dim data As New JArray(all.Skip((page - 1) * 100).Take(100).Select(Function(ep) New JObject(ep.Properties.Where(Function(p) Not {"directors", "writers", "guestStars", "filename", "imdbId", "siteRating", "siteRatingCount"}.Contains(p.Name)))))
                    ' Here links holds only last, while the real service's page links also carry
                    ' first, next and prev.
                    reply(context, 200, New JObject From {{"links", New JObject From {{"last", last}}}, {"data", data}})
                ElseIf parts(2) = "actors" Then
                    reply(context, 200, New JObject From {{"data", serie("actors")}})
                ElseIf parts(2) = "images" Then
                    ' Each image here is only a fileName, while the real service also returns id,
                    ' keyType, subKey, resolution, ratings and a thumbnail path.
                    Dim files As New JArray(serie("images")(If(query("keyType"), "")).Select(Function(f) New JObject From {{"fileName", f}}))
                    reply(context, If(files.Count = 0, 404, 200), New JObject From {{"data", files}})
                End If
            Case "episodes"
                Dim ep = catalogue("tvdb").SelectMany(Function(s) episodes(s)).FirstOrDefault(Function(x) CStr(x("id")) = parts(1))
                If ep Is Nothing Then
                    reply(context, 404, New JObject From {{"Error", "ID: " & parts(1) & " not found"}})
                Else
                    ' Only the extra detail fields come back for an episode id. The real service
                    ' returns the whole episode record, including season, number and name.
                    reply(context, 200, New JObject From {{"data", New JObject(ep.Properties.Where(Function(p) {"directors", "writers", "guestStars", "filename", "imdbId", "overview", "siteRating", "siteRatingCount"}.Contains(p.Name)))}})
                End If
            Case Else
                reply(context, 404, New JObject From {{"Error", "Not found"}})
        End Select
    End Sub

    ''' <summary>
    ''' A token is its issue time and a signature of it, as the service's signed tokens are, so it
    ''' holds for a day, across restarts of the stand-in too.
    ''' </summary>
    Private Function newToken() As String
        Dim issued = Date.UtcNow.Ticks.ToString
        Return issued & "." & sign(issued)
    End Function

    Private Function validToken(token As String) As Boolean
        Dim parts = token.Split("."c)
        Return parts.Length = 2 AndAlso sign(parts(0)) = parts(1) AndAlso Date.UtcNow.Ticks - CLng(parts(0)) < TimeSpan.TicksPerDay
    End Function

    Private Function sign(issued As String) As String
        Using hmac As New System.Security.Cryptography.HMACSHA256(Text.Encoding.UTF8.GetBytes("SOv5 stand-in"))
            Return Convert.ToBase64String(hmac.ComputeHash(Text.Encoding.UTF8.GetBytes(issued)))
        End Using
    End Function

    ''' <summary>
    ''' A series' episodes from its seasons list (count per season, index 0 the specials): one a week
    ''' from its first air date, regular episodes first and the specials after them, as they were
    ''' added later. Ids are made of the series, season and number, so none changes when episodes
    ''' are added to the catalogue.
    ''' </summary>
    Private Function episodes(serie As JToken) As List(Of JObject)
        Dim result As New List(Of JObject)
        Dim seasons = serie("seasons").Select(Function(n) CInt(n)).ToList
        Dim firstAired As Date = Date.Parse(CStr(serie("firstAired")), Globalization.CultureInfo.InvariantCulture)
        Dim crew = serie("crew")
        Dim absolute As Integer = 0
        For Each season In Enumerable.Range(1, seasons.Count - 1).Concat({0})
            For number = 1 To seasons(season)
                Dim index = result.Count
                If season > 0 Then absolute += 1
                Dim id As Integer = CInt(serie("id")) * 100000 + season * 1000 + number
                result.Add(New JObject From {
                    {"id", id}, {"airedSeason", season}, {"airedEpisodeNumber", number},
                    {"absoluteNumber", If(season > 0, CType(absolute, JToken), JValue.CreateNull())},
                    {"episodeName", If(season > 0, "Chapter " & absolute, "Special " & number)},
                    {"firstAired", firstAired.AddDays(7 * If(season > 0, absolute - 1, number * 10)).ToString("yyyy-MM-dd")},
                    {"lastUpdated", serie("lastUpdated")},
                    {"overview", serie("seriesName").ToString & ", season " & season & ", episode " & number & "."},
                    {"directors", New JArray(crew("directors").Take(1 + index Mod 2))},
                    {"writers", New JArray(crew("writers").Children())},
                    {"guestStars", New JArray(crew("guestStars").Skip(index Mod 2))},
                    {"filename", "episodes/" & CStr(serie("id")) & "/" & id & ".jpg"},
                    {"imdbId", "tt" & (8000000 + id)},
                    {"siteRating", 6 + (index Mod 4) / 2}, {"siteRatingCount", 10 + index}})
            Next
        Next
        Return result
    End Function
#End Region

#Region "Movie database"
    Private Sub tmdb(context As HttpListenerContext, path As String, query As Specialized.NameValueCollection)
        Dim shows = catalogue("shows").Cast(Of JObject)
        If path = "genre/tv/list" Then
            reply(context, 200, New JObject From {{"genres", catalogue("genres")}})
            Return
        ElseIf path = "tv/airing_today" Then
            shows = shows.Where(Function(s) CStr(s("airs")) = "Daily" Or CStr(s("airs")) = Now.DayOfWeek.ToString)
        ElseIf path = "discover/tv" Then
            Dim vote As Double = Val(query("vote_average.gte"))
            Dim year As Integer = Val(Left(If(query("first_air_date.gte"), ""), 4))
            Dim genres = If(query("with_genres"), "").Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(g) CInt(g)).ToList
            shows = shows.Where(Function(s) CDbl(s("vote_average")) >= vote And CInt(Left(CStr(s("first_air_date")), 4)) >= year And
                                    genres.All(Function(g) s("genre_ids").Any(Function(x) CInt(x) = g))).OrderByDescending(Function(s) CDbl(s("vote_average")))
        ElseIf path.StartsWith("tv/") And path.EndsWith("/videos") Then
            Dim id = path.Split("/"c)(1)
            If Not shows.Any(Function(s) CStr(s("id")) = id) Then
                reply(context, 404, New JObject From {{"status_message", "The resource you requested could not be found."}})
            Else
                reply(context, 200, New JObject From {{"results", If(catalogue("videos")(id), New JArray())}})
            End If
            Return
        Else
            reply(context, 404, New JObject From {{"status_message", "Not found"}})
            Return
        End If
        Dim list = shows.ToList
        Dim page As Integer = If(query("page"), "1")
        ' Pages hold 20 results, as the real service's do, but page and total_results are left out
        ' of the reply.
        reply(context, 200, New JObject From {{"total_pages", CInt(Math.Ceiling(list.Count / 20))},
                                              {"results", New JArray(list.Skip((page - 1) * 20).Select(Function(x) New JObject(x.Properties.Where(Function(p) {"id", "name", "vote_average", "poster_path", "overview"}.Contains(p.Name)))).Take(20))}})
    End Sub
#End Region

#Region "Feeds and files"
    ''' <summary>
    ''' "so": the program's news, "news": a news feed, "series": items for the last three episodes
    ''' of each catalogue series, named as release files are ("Harbor.Lights.S06E20.720p").
    ''' </summary>
    Private Sub feed(context As HttpListenerContext, name As String)
        Dim items As IEnumerable(Of XElement)
        Select Case name
            Case "so"
                items = catalogue("soNews").Select(Function(i) <item><title><%= CStr(i("title")) %></title><category><%= CStr(i("category")) %></category></item>)
            Case "news"
                items = catalogue("news").Select(Function(i) <item><title><%= CStr(i("title")) %></title><link><%= CStr(i("link")) %></link><description><%= CStr(i("description")) %></description></item>)
            Case "series"
                items = releases().Select(Function(t) <item><title><%= t %></title><link><%= baseUrl & "files/" & t & ".torrent" %></link></item>)
            Case Else
                reply(context, 404, New JObject From {{"Error", "Not found"}})
                Return
        End Select
        Dim rss = <rss version="2.0"><channel><title>Stand-in <%= name %> feed</title><%= items %></channel></rss>
        send(context, 200, "application/rss+xml", Text.Encoding.UTF8.GetBytes(rss.ToString()))
    End Sub

    Private Function releases() As IEnumerable(Of String)
        Return catalogue("tvdb").SelectMany(Function(s) episodes(s).Where(Function(e) CInt(e("airedSeason")) > 0).Reverse.Take(3).Select(
            Function(e) CStr(s("seriesName")).Replace(" ", ".") & ".S" & CInt(e("airedSeason")).ToString("00") & "E" & CInt(e("airedEpisodeNumber")).ToString("00") & ".720p"))
    End Function

    ''' <summary>
    ''' The file a series feed item links to: a torrent (bencoded metadata) naming its release.
    ''' </summary>
    Private Sub releaseFile(context As HttpListenerContext, file As String)
        Dim name = IO.Path.GetFileNameWithoutExtension(file)
        If Not file.EndsWith(".torrent") OrElse Not releases().Contains(name) Then
            reply(context, 404, New JObject From {{"Error", "Not found"}})
        Else
            Dim torrent = "d4:infod6:lengthi0e4:name" & name.Length & ":" & name & "12:piece lengthi262144e6:pieces0:ee"
            send(context, 200, "application/x-bittorrent", Text.Encoding.ASCII.GetBytes(torrent))
        End If
    End Sub

    Private Sub sendFile(context As HttpListenerContext, relative As String)
        Dim file = IO.Path.Combine(dataPath, "images", relative.TrimStart("/"c))
        If relative.Contains("..") OrElse Not IO.File.Exists(file) Then
            reply(context, 404, New JObject From {{"Error", "Not found"}})
        Else
            send(context, 200, "image/jpeg", IO.File.ReadAllBytes(file))
        End If
    End Sub

    Private Sub reply(context As HttpListenerContext, status As Integer, json As JObject)
        send(context, status, "application/json", Text.Encoding.UTF8.GetBytes(json.ToString()))
    End Sub

    Private Sub send(context As HttpListenerContext, status As Integer, type As String, body As Byte())
        context.Response.StatusCode = status
        context.Response.ContentType = type
        context.Response.OutputStream.Write(body, 0, body.Length)
        context.Response.Close()
    End Sub
#End Region
End Module
