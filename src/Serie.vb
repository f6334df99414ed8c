''' <summary>
''' Holds one series' data as string properties, plus lists of actors and episodes and some
''' user-entered fields, and sorts series by name through CompareTo. Dates become yyyyMMdd integers
''' through replaceDate and replaceDateString, so a later day gives a larger number. toSee and
''' getNextEp walk the episodes in stored order and use those integers to find the first unwatched
''' aired episode and the first upcoming one. toSeeFullLabel turns toSee's result into display text
''' from the language file. The other classes only store values: actor details, a season's episodes,
''' a series summary and per-series feed settings.
''' </summary>
<Serializable()> Public Class Serie
    Implements IComparable

    Private _id As String
    Private _seriesName As String
    Private _banner As String
    Private _status As String
    Private _firstAired As String
    Private _network As String
    Private _runtime As String
    Private _genre As String
    Private _overview As String
    Private _lastUpdated As String
    Private _airsDayOfWeek As String
    Private _airsTime As String
    Private _rating As String
    Private _imdbId As String
    Private _siteRating As String
    Private _siteRatingCount As String
    ''' <summary>
    ''' New creates this list empty. actorsToString loops over it, so it must not be Nothing when
    ''' that runs.
    ''' </summary>
    Private _actors As List(Of classActors)
    ''' <summary>
    ''' toSee and getNextEp return the first match in this list's stored order, so the order decides
    ''' which episode they pick, not the earliest date.
    ''' </summary>
    Private _episodes As List(Of Episode)

    Public Property id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property seriesName() As String
        Get
            Return _seriesName
        End Get
        Set(ByVal value As String)
            _seriesName = value
        End Set
    End Property

    Public Property banner() As String
        Get
            Return _banner
        End Get
        Set(ByVal value As String)
            _banner = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property

    Public Property firstAired() As String
        Get
            Return _firstAired
        End Get
        Set(ByVal value As String)
            _firstAired = value
        End Set
    End Property

    Public Property network() As String
        Get
            Return _network
        End Get
        Set(ByVal value As String)
            _network = value
        End Set
    End Property

    Public Property runtime() As String
        Get
            Return _runtime
        End Get
        Set(ByVal value As String)
            _runtime = value
        End Set
    End Property

    Public Property genre() As String
        Get
            Return _genre
        End Get
        Set(ByVal value As String)
            _genre = value
        End Set
    End Property

    Public Property overview() As String
        Get
            Return _overview
        End Get
        Set(ByVal value As String)
            _overview = value
        End Set
    End Property

    Public Property lastUpdated() As String
        Get
            Return _lastUpdated
        End Get
        Set(ByVal value As String)
            _lastUpdated = value
        End Set
    End Property

    Public Property airsDayOfWeek() As String
        Get
            Return _airsDayOfWeek
        End Get
        Set(ByVal value As String)
            _airsDayOfWeek = value
        End Set
    End Property

    Public Property airsTime() As String
        Get
            Return _airsTime
        End Get
        Set(ByVal value As String)
            _airsTime = value
        End Set
    End Property

    Public Property rating() As String
        Get
            Return _rating
        End Get
        Set(ByVal value As String)
            _rating = value
        End Set
    End Property

    Public Property imdbId() As String
        Get
            Return _imdbId
        End Get
        Set(ByVal value As String)
            _imdbId = value
        End Set
    End Property

    Public Property siteRating() As String
        Get
            Return _siteRating
        End Get
        Set(ByVal value As String)
            _siteRating = value
        End Set
    End Property

    Public Property siteRatingCount() As String
        Get
            Return _siteRatingCount
        End Get
        Set(ByVal value As String)
            _siteRatingCount = value
        End Set
    End Property

    Public Property actors() As List(Of classActors)
        Get
            Return _actors
        End Get
        Set(ByVal value As List(Of classActors))
            _actors = value
        End Set
    End Property

    Public Property episodes() As List(Of Episode)
        Get
            Return _episodes
        End Get
        Set(value As List(Of Episode))
            _episodes = value
        End Set
    End Property

    Dim _arquived As String
    Public Property arquived() As String
        Get
            Return _arquived
        End Get
        Set(ByVal value As String)
            _arquived = value
        End Set
    End Property

    Dim _userLink1 As String
    Public Property userLink1() As String
        Get
            Return _userLink1
        End Get
        Set(ByVal value As String)
            _userLink1 = value
        End Set
    End Property

    Dim _userLink2 As String
    Public Property userLink2() As String
        Get
            Return _userLink2
        End Get
        Set(ByVal value As String)
            _userLink2 = value
        End Set
    End Property

    Dim _comments As String
    Public Property comments() As String
        Get
            Return _comments
        End Get
        Set(ByVal value As String)
            _comments = value
        End Set
    End Property

    Dim _seriesPath As String
    Public Property seriesPath() As String
        Get
            Return _seriesPath
        End Get
        Set(ByVal value As String)
            _seriesPath = value
        End Set
    End Property

    ''' <summary>
    ''' Both lists start empty, so the loops in actorsToString, toSee and getNextEp run zero times
    ''' on a new instance instead of failing. Assigning Nothing through a setter removes that.
    ''' </summary>
    Public Sub New()
        actors = New List(Of classActors)
        episodes = New List(Of Episode)
    End Sub

    ''' <summary>
    ''' Orders by seriesName with VB string operators, so the order follows the project's Option
    ''' Compare setting, and a Nothing name compares equal to "". DirectCast throws
    ''' InvalidCastException if obj is not a Serie. If obj is Nothing, reading s.seriesName throws
    ''' NullReferenceException.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim s As Serie = DirectCast(obj, Serie)
        If Me.seriesName < s.seriesName Then
            Return -1
        ElseIf Me.seriesName = s.seriesName Then
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' In a custom format string '/' stands for the culture's date separator, so Format may emit
    ''' '-', '.' or '/'; the Replace calls remove whichever appears. Day 5 of month 3 of year Y
    ''' gives Y*10000 + 305. If the separator is any other character it stays in the string, and
    ''' CType throws InvalidCastException.
    ''' </summary>
    Public Shared Function replaceDate(data As Date) As Integer
        Dim dataString As String = Format(data, "yyyy/MM/dd")
        If dataString.Contains("-") Then
            dataString = dataString.Replace("-", "")
        End If
        If dataString.Contains("/") Then
            dataString = dataString.Replace("/", "")
        End If
        If dataString.Contains(".") Then
            dataString = dataString.Replace(".", "")
        End If
        Return CType(dataString, Integer)
    End Function

    ''' <summary>
    ''' Strips only '-', '/' and '.' and never reorders parts, so the text must already be year,
    ''' then zero-padded month, then day to compare correctly with replaceDate. Any other character,
    ''' such as a time part, makes CType throw.
    ''' </summary>
    Public Shared Function replaceDateString(data As String) As Integer
        ' VB's <> treats Nothing as "", so both empty and Nothing input return 0, which is below
        ' any real date value.
        If data <> "" Then
            If data.Contains("-") Then
                data = data.Replace("-", "")
            End If
            If data.Contains("/") Then
                data = data.Replace("/", "")
            End If
            If data.Contains(".") Then
                data = data.Replace(".", "")
            End If

            Return CType(data, Integer)
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Joins names in list order with "; ", so A, B, C give "A; B; C", and an empty list gives "".
    ''' The separator depends on whether s is still empty, so leading actors with empty names add
    ''' nothing.
    ''' </summary>
    Public Function actorsToString() As String
        Dim s As String = ""

        For Each actor As classActors In actors
            If s = "" Then
                s = actor.name
            Else
                s &= "; " & actor.name
            End If
        Next

        Return s
    End Function

    ''' <summary>
    ''' Picks the first episode whose viewed text is "false" in any letter case, that has an air
    ''' date, and that aired today or earlier. Any other viewed text is skipped, and a Nothing
    ''' viewed throws. Returns Nothing if no episode matches.
    ''' </summary>
    Public Function toSee() As Episode
        For Each ep As Episode In episodes
            ' And does not short-circuit, so replaceDateString runs even for an empty firstAired;
            ' it returns 0 then. Because the test is <=, an episode airing today counts.
            If ep.viewed.ToLower = "false" And ep.firstAired <> "" And replaceDateString(ep.firstAired) <= replaceDate(Now()) Then
                Return ep
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Gives one of three results: the full label when toSee's episode has a season above 0, an
    ''' empty string when that season is 0 or lower, or the heading with a fallback text when toSee
    ''' returns Nothing.
    ''' </summary>
    Public Function toSeeFullLabel() As String
        Dim seeEp As Episode = toSee()
        Dim s As String = ""
        If Not IsNothing(seeEp) Then
            ' Season and episode numbers below 10 get a leading "0", so season "3" and episode "7"
            ' show as "03" and "07". The season must parse as a number or CType throws, and an
            ' empty episode number counts as 0. IIf evaluates both branches, which here only costs
            ' extra reads of the language file.
            If CType(seeEp.airedSeason, Double) > 0 Then
                ' Pieces in order: heading, ": ", season word, season number, two spaces, episode
                ' word, episode number, " - ", then firstAired as stored. For example, season "2"
                ' and episode "11" produce "<heading>: <season> 02  <episode> 11 - <firstAired>".
                s = fileCommand.readLineTextFile(visuals.langPath, 6) + ": " + IIf(CType(seeEp.airedSeason, Double) < 10, fileCommand.readLineTextFile(visuals.langPath, 98) & " 0", fileCommand.readLineTextFile(visuals.langPath, 98) & " ") + seeEp.airedSeason + "  " + IIf(Val(seeEp.airedEpisodeNumber) < 10, fileCommand.readLineTextFile(visuals.langPath, 99) & " 0", fileCommand.readLineTextFile(visuals.langPath, 99) & " ") + seeEp.airedEpisodeNumber + " - " + seeEp.firstAired
            End If
        Else
            s = fileCommand.readLineTextFile(visuals.langPath, 6) & ": " & fileCommand.readLineTextFile(visuals.langPath, 7)

        End If

        Return s
    End Function

    ''' <summary>
    ''' Returns the first episode in stored order that has an air date, a season above 0, an episode
    ''' number, and an air date of today or later. toSee uses &lt;= today, so an episode airing
    ''' today can be returned by both.
    ''' </summary>
    Public Function getNextEp() As Episode
        Dim ep As Episode = New Episode

        For Each episode As Episode In episodes
            ' And evaluates both tests, so the season is parsed even when firstAired is empty. A
            ' non-numeric season throws InvalidCastException and stops the whole search.
            If episode.firstAired <> "" And CType(episode.airedSeason, Double) > 0 Then
                ' Only '-' is removed here. So firstAired must be digits and dashes in
                ' year-month-day order, for example yyyy-MM-dd becoming yyyyMMdd, or CType throws.
                If replaceDate(Now()) <= CType(episode.firstAired.Replace("-", ""), Integer) Then
                    If episode.airedEpisodeNumber <> "" Then
                        Return episode
                    End If
                End If
            End If
        Next

        Return Nothing
    End Function

End Class

Public Class classActors
    Private _id As String
    Private _name As String
    Private _role As String
    Private _image As String

    Public Property id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property name() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Property role() As String
        Get
            Return _role
        End Get
        Set(ByVal value As String)
            _role = value
        End Set
    End Property

    Public Property image() As String
        Get
            Return _image
        End Get
        Set(ByVal value As String)
            _image = value
        End Set
    End Property
End Class

''' <summary>
''' No constructor creates the list, so ep is Nothing until assigned.
''' </summary>
Public Class Season
    Private _ep As List(Of Episode)

    Public Property ep() As List(Of Episode)
        Get
            Return _ep
        End Get
        Set(ByVal value As List(Of Episode))
            _ep = value
        End Set
    End Property
End Class

''' <summary>
''' Carries seven of Serie's properties under the same names and types, without actors, episodes,
''' ratings or user fields.
''' </summary>
Public Class serieName
    Private _banner As String
    Private _firstAired As String
    Private _id As String
    Private _network As String
    Private _overview As String
    Private _seriesName As String
    Private _status As String

    Public Property banner() As String
        Get
            Return _banner
        End Get
        Set(ByVal value As String)
            _banner = value
        End Set
    End Property

    Public Property firstAired() As String
        Get
            Return _firstAired
        End Get
        Set(ByVal value As String)
            _firstAired = value
        End Set
    End Property

    Public Property id() As String
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property network() As String
        Get
            Return _network
        End Get
        Set(ByVal value As String)
            _network = value
        End Set
    End Property

    Public Property overview() As String
        Get
            Return _overview
        End Get
        Set(ByVal value As String)
            _overview = value
        End Set
    End Property

    Public Property seriesName() As String
        Get
            Return _seriesName
        End Get
        Set(ByVal value As String)
            _seriesName = value
        End Set
    End Property

    Public Property status() As String
        Get
            Return _status
        End Get
        Set(ByVal value As String)
            _status = value
        End Set
    End Property
End Class


''' <summary>
''' Not Public, so only code in the same assembly can use it. The empty constructor sets nothing, so
''' all three flags start False and every string starts as Nothing.
''' </summary>
Class serieConfig
    Private _followRss As Boolean
    Private _showRssNotification As Boolean
    Private _RssKeywords As String
    Private _RssNotKeywords As String
    Private _overrideSaveAndRun As Boolean
    Private _serieConfigFile As String
    Private _serieId As String

    Public Property followRss() As Boolean
        Get
            Return _followRss
        End Get
        Set(ByVal value As Boolean)
            _followRss = value
        End Set
    End Property

    Public Property showRssNotification() As Boolean
        Get
            Return _showRssNotification
        End Get
        Set(ByVal value As Boolean)
            _showRssNotification = value
        End Set
    End Property

    Public Property RssKeywords() As String
        Get
            Return _RssKeywords
        End Get
        Set(ByVal value As String)
            _RssKeywords = value
        End Set
    End Property

    Public Property RssNotKeywords() As String
        Get
            Return _RssNotKeywords
        End Get
        Set(ByVal value As String)
            _RssNotKeywords = value
        End Set
    End Property

    Public Property overrideSaveAndRun() As Boolean
        Get
            Return _overrideSaveAndRun
        End Get
        Set(ByVal value As Boolean)
            _overrideSaveAndRun = value
        End Set
    End Property

    Public Property serieConfigFile() As String
        Get
            Return _serieConfigFile
        End Get
        Set(ByVal value As String)
            _serieConfigFile = value
        End Set
    End Property

    Public Property serieId() As String
        Get
            Return _serieId
        End Get
        Set(ByVal value As String)
            _serieId = value
        End Set
    End Property

    Public Sub New()

    End Sub
End Class
