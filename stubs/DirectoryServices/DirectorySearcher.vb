' Part of the System.DirectoryServices stand-in (see DirectoryEntry.vb): searches under an
' entry. Referrals from the server are skipped; Large Integer values come as Long, as .NET
' gives them in search results.
Namespace System.DirectoryServices

    Public Class DirectorySearcher
        Inherits ComponentModel.Component

        Public Property SearchRoot As DirectoryEntry
        Public Property Filter As String = "(objectClass=*)"
        Public ReadOnly Property PropertiesToLoad As New Specialized.StringCollection
        Public Property SearchScope As SearchScope = SearchScope.Subtree
        ''' <summary>
        ''' The three timeouts are stored but FindAll never sends them to the server, unlike .NET,
        ''' where they limit the search.
        ''' </summary>
        Public Property ClientTimeout As TimeSpan = TimeSpan.FromSeconds(-1)
        Public Property ServerPageTimeLimit As TimeSpan = TimeSpan.FromSeconds(-1)
        Public Property ServerTimeLimit As TimeSpan = TimeSpan.FromSeconds(-1)

        Public Sub New()
        End Sub

        Public Sub New(ByVal searchRoot As DirectoryEntry)
            Me.SearchRoot = searchRoot
        End Sub

        Public Sub New(ByVal searchRoot As DirectoryEntry, ByVal filter As String, ByVal propertiesToLoad() As String, ByVal scope As SearchScope)
            Me.SearchRoot = searchRoot
            Me.Filter = filter
            Me.PropertiesToLoad.AddRange(propertiesToLoad)
            SearchScope = scope
        End Sub

        Public Function FindAll() As SearchResultCollection
            Dim conn As LdapConnection = SearchRoot.Connection()
            Dim attrs As String() = If(PropertiesToLoad.Count = 0, Nothing, PropertiesToLoad.Cast(Of String).ToArray())
            Return New SearchResultCollection(Search(conn, SearchRoot.DistinguishedName, SearchScope, Filter, attrs) _
                .Select(Function(e) New SearchResult(SearchRoot.Relative(e.DN), DirectoryEntry.Load(conn, e, False))).ToList())
        End Function

        Public Function FindOne() As SearchResult
            ' Runs the whole search and takes its first result, while .NET's FindOne asks the
            ' server for a single entry only.
            Return FindAll().Results.FirstOrDefault()
        End Function
    End Class

    Public Class SearchResultCollection
        Implements IEnumerable

        Friend ReadOnly Results As List(Of SearchResult)

        Friend Sub New(ByVal results As List(Of SearchResult))
            Me.Results = results
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Results.GetEnumerator()
        End Function
    End Class

    Public Class SearchResult
        Private ReadOnly entry As DirectoryEntry

        Public ReadOnly Property Properties As PropertyCollection

        Friend Sub New(ByVal entry As DirectoryEntry, ByVal properties As PropertyCollection)
            Me.entry = entry
            Me.Properties = properties
        End Sub

        Public Function GetDirectoryEntry() As DirectoryEntry
            Return entry
        End Function
    End Class
End Namespace
