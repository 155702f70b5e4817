''' <summary>
''' SearchItem holds one saved search entry or a folder of entries, with a provider, a search mode,
''' and either a single target string or a set of advanced query fields. Each constructor fills a
''' different subset of fields and then calls Init. Init creates the Items collection only for
''' folders, so Items stays Nothing for ordinary entries. ToString returns Name, so anything that
''' formats the object as text shows its name. UpdateInfo, further down, is a plain record of
''' strings with no behaviour.
''' </summary>
Public Class SearchItem

    ''' <summary>
    ''' The FIRST and LAST members share values with the first and last real members, so together
    ''' they mark the valid range 1 to 2.
    ''' </summary>
    Public Enum ItemTypes
        IT_FIRST = 1
        IT_ITEM = 1
        IT_FOLDER = 2
        IT_LAST = 2
    End Enum

    Public Enum SearchTypes
        ST_FIRST = 1
        ST_SIMPLE = 1
        ST_ADVANCED = 2
        ST_LAST = 2
    End Enum

    Public Name As String
    Public Desc As String
    Public ItemType As ItemTypes
    Public SearchType As SearchTypes
    Public Target As String
    Public Age As String
    Public AllWords As String
    Public AnyWords As String
    Public Content As String
    Public Domain As String
    Public ExactPhrase As String
    Public Format As String
    Public Language As String
    Public LinksTo As String
    Public Location As String
    Public NotWords As String
    Public Region As String

    Public Provider As String
    Public ProviderGroup As String

    ''' <summary>
    ''' Only folders get a collection, from Init, so check ItemType before touching Items.
    ''' </summary>
    Public Items As Collection

    Public Sub New(ByVal ItemType As ItemTypes, ByVal Name As String, ByVal Desc As String, ByVal Provider As String, ByVal ProviderGroup As String)
        Me.ItemType = ItemType
        ' ST_FIRST equals ST_SIMPLE, so this constructor always produces a simple search.
        SearchType = SearchTypes.ST_FIRST
        ' Only the first two constructors trim Name; the rename constructors store it exactly as
        ' passed.
        Me.Name = Trim(Name)
        Me.Desc = Desc
        Me.Provider = Provider
        Me.ProviderGroup = ProviderGroup
        Init()
    End Sub
    ' OLD SIMPLE ITEMS CTOR
    Public Sub New(ByVal ItemType As ItemTypes, ByVal Name As String, ByVal Desc As String, ByVal Provider As String, ByVal ProviderGroup As String, ByVal SearchType As SearchTypes)
        Me.ItemType = ItemType
        Me.SearchType = SearchType
        Me.Name = Trim(Name)
        Me.Desc = Desc
        Me.Provider = Provider
        Me.ProviderGroup = ProviderGroup
        Init()
    End Sub
    ' RENAME SIMPLE ITEMS
    Public Sub New(ByVal Name As String, ByVal Desc As String, ByVal Provider As String, ByVal ProviderGroup As String, ByVal Target As String)
        ' Exceptions are logged and not rethrown, so creation still completes even if a step
        ' fails.
        Try
            ' IT_FIRST equals IT_ITEM, so these rename constructors always build a plain entry,
            ' and Init leaves Items as Nothing.
            ItemType = ItemTypes.IT_FIRST
            SearchType = SearchTypes.ST_FIRST

            Me.Desc = Desc
            Me.Name = Name
            Me.Target = Target
            Me.Provider = Provider
            Me.ProviderGroup = ProviderGroup

            Init()
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try

    End Sub
    ' RENAME ADVANCED ITEMS
    Public Sub New(ByVal Name As String, ByVal Desc As String, ByVal Provider As String, ByVal ProviderGroup As String, ByVal Age As String, ByVal AllWords As String, ByVal AnyWords As String, ByVal Content As String, ByVal Domain As String, ByVal ExactPhrase As String, ByVal Format As String, ByVal Language As String, ByVal LinksTo As String, ByVal Location As String, ByVal NotWords As String, ByVal Region As String)
        Try
            ItemType = ItemTypes.IT_FIRST
            ' Advanced entries carry the query fields below and leave Target unset.
            SearchType = SearchTypes.ST_ADVANCED

            Me.Name = Name
            Me.Desc = Desc
            Me.Provider = Provider
            Me.ProviderGroup = ProviderGroup

            Me.Age = Age
            Me.AllWords = AllWords
            Me.AnyWords = AnyWords
            Me.Content = Content
            Me.Domain = Domain
            Me.ExactPhrase = ExactPhrase
            Me.Format = Format
            Me.Language = Language
            Me.LinksTo = LinksTo
            Me.Location = Location
            Me.NotWords = NotWords
            Me.Region = Region

            Init()
        Catch ex As Exception
            LogError(ex, Nothing, Nothing)
        End Try
    End Sub
    Public Overrides Function ToString() As String
        Return Name
    End Function

    Private Sub Init()
        If ItemType = ItemTypes.IT_FOLDER Then
            Items = New Collection
        End If
    End Sub
End Class
' UPDATE INFO

Public Class UpdateInfo
	''' <summary>
	''' Every field is a plain string set by the caller; PostDate is kept as text, not a parsed
	''' date.
	''' </summary>
	Public Program As String
	Public PostDate As String
	Public DescFile As String
	Public ProgramFile As String
	Public DownloadLink As String

End Class
