''' <summary>
''' Declares classes that only store feed-matching values and feed settings, with no logic beyond
''' getters and setters. rssItem pairs an element to match and an attribute to match with lists of
''' elementsAndCommands and attributesAndCommands. Each entry in those lists ties an id and a value
''' to a download command string and a run command string. rssItemSerie holds a matched-element
''' value, two element values, two attribute values and a received date, all as strings.
''' rssNewsConfig holds two flags, a namespace name and link, and a list of elementsAndCommands.
''' </summary>
Class rssItemSerie
    Private _elementToMatchValue As String
    Private _element1_value As String
    Private _element2_value As String
    Private _attribute1_Value As String
    Private _attribute2_Value As String
    Private _dateReceived As String

    Public Property elementToMatchValue() As String
        Get
            Return _elementToMatchValue
        End Get
        Set(ByVal value As String)
            _elementToMatchValue = value
        End Set
    End Property

    Public Property element1_value() As String
        Get
            Return _element1_value
        End Get
        Set(ByVal value As String)
            _element1_value = value
        End Set
    End Property

    Public Property element2_value() As String
        Get
            Return _element2_value
        End Get
        Set(ByVal value As String)
            _element2_value = value
        End Set
    End Property

    Public Property attribute1_Value() As String
        Get
            Return _attribute1_Value
        End Get
        Set(ByVal value As String)
            _attribute1_Value = value
        End Set
    End Property

    Public Property attribute2_Value() As String
        Get
            Return _attribute2_Value
        End Get
        Set(ByVal value As String)
            _attribute2_Value = value
        End Set
    End Property

    Public Property dateReceived() As String
        Get
            Return _dateReceived
        End Get
        Set(ByVal value As String)
            _dateReceived = value
        End Set
    End Property

    ''' <summary>
    ''' Empty constructor: every property stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()

    End Sub
End Class


''' <summary>
''' The element match uses typed String properties, but the attribute match is untyped. The two
''' lists are the only members given a value at construction.
''' </summary>
Class rssItem
    Private _elementToMatchId As String
    Private _elementToMatchValue As String
    Private _subElements As List(Of elementsAndCommands)
    ''' <summary>
    ''' Declared without an As clause, so this field and the next have type Object. That only
    ''' compiles with Option Strict Off, and the fields accept any value, not only strings.
    ''' </summary>
    Private _attributeToMatchId
    Private _attributeToMatchValue
    Private _subAttributes As List(Of attributesAndCommands)


    Public Property elementToMatchId() As String
        Get
            Return _elementToMatchId
        End Get
        Set(ByVal value As String)
            _elementToMatchId = value
        End Set
    End Property

    Public Property elementToMatchValue() As String
        Get
            Return _elementToMatchValue
        End Get
        Set(ByVal value As String)
            _elementToMatchValue = value
        End Set
    End Property

    Public Property subElements() As List(Of elementsAndCommands)
        Get
            Return _subElements
        End Get
        Set(ByVal value As List(Of elementsAndCommands))
            _subElements = value
        End Set
    End Property


    ''' <summary>
    ''' Untyped like its field, so it takes and returns Object. Assigning it to a String relies on
    ''' late-bound conversion at run time.
    ''' </summary>
    Public Property attributeToMatchId()
        Get
            Return _attributeToMatchId
        End Get
        Set(ByVal value)
            _attributeToMatchId = value
        End Set
    End Property

    Public Property attributeToMatchValue()
        Get
            Return _attributeToMatchValue
        End Get
        Set(ByVal value)
            _attributeToMatchValue = value
        End Set
    End Property

    Public Property subAttributes() As List(Of attributesAndCommands)
        Get
            Return _subAttributes
        End Get
        Set(ByVal value As List(Of attributesAndCommands))
            _subAttributes = value
        End Set
    End Property


    ''' <summary>
    ''' Creating both lists here lets callers Add to subElements and subAttributes right after New.
    ''' rssNewsConfig's constructor does not do this.
    ''' </summary>
    Public Sub New()
        subElements = New List(Of elementsAndCommands)
        subAttributes = New List(Of attributesAndCommands)
    End Sub
End Class

''' <summary>
''' Stores one element id and value with two command strings. It is used both in rssItem.subElements
''' and in rssNewsConfig's list.
''' </summary>
Class elementsAndCommands
    Private _elementId As String
    Private _elementValue As String
    Private _commandDownload As String
    Private _commandRun As String

    Public Sub New()

    End Sub

    Public Property elementId() As String
        Get
            Return _elementId
        End Get
        Set(ByVal value As String)
            _elementId = value
        End Set
    End Property

    Public Property elementValue() As String
        Get
            Return _elementValue
        End Get
        Set(ByVal value As String)
            _elementValue = value
        End Set
    End Property

    Public Property commandDownload() As String
        Get
            Return _commandDownload
        End Get
        Set(ByVal value As String)
            _commandDownload = value
        End Set
    End Property

    Public Property commandRun() As String
        Get
            Return _commandRun
        End Get
        Set(ByVal value As String)
            _commandRun = value
        End Set
    End Property
End Class

''' <summary>
''' Same four-string layout as elementsAndCommands, but keyed by an attribute id and value.
''' rssItem.subAttributes holds these.
''' </summary>
Class attributesAndCommands
    Private _attributeId As String
    Private _attributeValue As String
    Private _commandDownload As String
    Private _commandRun As String

    Public Sub New()

    End Sub

    Public Property attributeId() As String
        Get
            Return _attributeId
        End Get
        Set(ByVal value As String)
            _attributeId = value
        End Set
    End Property

    Public Property attributeValue() As String
        Get
            Return _attributeValue
        End Get
        Set(ByVal value As String)
            _attributeValue = value
        End Set
    End Property

    Public Property commandDownload() As String
        Get
            Return _commandDownload
        End Get
        Set(ByVal value As String)
            _commandDownload = value
        End Set
    End Property

    Public Property commandRun() As String
        Get
            Return _commandRun
        End Get
        Set(ByVal value As String)
            _commandRun = value
        End Set
    End Property
End Class

''' <summary>
''' Both flags start False. The constructor leaves the elementsAndCommands list as Nothing, so a
''' caller must assign a list before adding to it.
''' </summary>
Class rssNewsConfig
    Private _followRss As Boolean
    Private _showRssNotification As Boolean
    Private _RssNameSpace As String
    Private _RssNameSpaceLink As String
    Private _elementsAndCommands As List(Of elementsAndCommands)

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

    Public Property RssNameSpace() As String
        Get
            Return _RssNameSpace
        End Get
        Set(ByVal value As String)
            _RssNameSpace = value
        End Set
    End Property

    Public Property RssNameSpaceLink() As String
        Get
            Return _RssNameSpaceLink
        End Get
        Set(ByVal value As String)
            _RssNameSpaceLink = value
        End Set
    End Property

    Public Property elementsAndCommands() As List(Of elementsAndCommands)
        Get
            Return _elementsAndCommands
        End Get
        Set(ByVal value As List(Of elementsAndCommands))
            _elementsAndCommands = value
        End Set
    End Property

    Public Sub New()

    End Sub
End Class
