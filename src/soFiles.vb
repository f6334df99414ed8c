''' <summary>
''' Holds four string values about one file, each a property that reads and writes its own private
''' field with no checks or conversion; the empty constructor leaves every value Nothing until a
''' caller sets it.
''' </summary>
Public Class soFiles

    Private _viewed As String
    Public Property viewed() As String
        Get
            Return _viewed
        End Get
        Set(ByVal value As String)
            _viewed = value
        End Set
    End Property


    ''' <summary>
    ''' The series and episode IDs are set separately, and nothing here keeps them consistent with
    ''' each other or with filePath.
    ''' </summary>
    Private _matched_serieID As String
    Public Property matched_serieID() As String
        Get
            Return _matched_serieID
        End Get
        Set(ByVal value As String)
            _matched_serieID = value
        End Set
    End Property


    Private _matched_episodeID As String
    Public Property matched_episodeID() As String
        Get
            Return _matched_episodeID
        End Get
        Set(ByVal value As String)
            _matched_episodeID = value
        End Set
    End Property

    Private _filePath As String
    Public Property filePath() As String
        Get
            Return _filePath
        End Get
        Set(ByVal value As String)
            _filePath = value
        End Set
    End Property

    Public Sub New()


    End Sub


End Class
