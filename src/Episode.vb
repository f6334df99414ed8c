''' <summary>
''' Holds one episode's metadata, every field as a string, and orders episodes by aired episode
''' number alone so that a list of them can be sorted. Season, name and air date play no part in
''' that order.
''' </summary>
<Serializable()>
Public Class Episode
    Implements IComparable

    Public Property absoluteNumber As String
    Public Property airedEpisodeNumber As String
    Public Property airedSeason As String
    Public Property episodeName As String
    Public Property firstAired As String
    Public Property id As String
    Public Property lastUpdated As String
    Public Property overview As String
    Public Property guestStars As String
    Public Property directors As String
    Public Property writers As String
    Public Property filename As String
    Public Property imdbId As String
    Public Property siteRating As String
    Public Property siteRatingCount As String
    Public Property viewed As String
    Public Property comments As String
    Public Property filePath As String

    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim result As Integer
        ' A non-Episode argument makes CType throw InvalidCastException. Nothing casts to Nothing,
        ' and reading o.airedEpisodeNumber then throws NullReferenceException.
        Dim o As Episode = CType(obj, Episode)
        ' Numbers are stored as text and parsed on every comparison. An empty or non-numeric
        ' value counts as 0, so it sorts first.
        If Val(airedEpisodeNumber) < Val(o.airedEpisodeNumber) Then
            result = -1
        ElseIf Val(airedEpisodeNumber) = Val(o.airedEpisodeNumber) Then
            ' Season is ignored, so episode 3 of season 1 and episode 3 of season 2 compare as
            ' equal and return 0.
            result = 0
        Else
            result = 1
        End If
        Return result
    End Function
End Class
