' Part of the System.DirectoryServices stand-in (see DirectoryEntry.vb): an entry's or a search
' result's attributes, looked up by name without regard to case.
Namespace System.DirectoryServices

    Public Class PropertyCollection
        Private ReadOnly values As New Dictionary(Of String, PropertyValueCollection)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>The attribute's values; an attribute not loaded gives an empty collection.</summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyValueCollection
            Get
                If Not values.ContainsKey(propertyName) Then values(propertyName) = New PropertyValueCollection(propertyName)
                Return values(propertyName)
            End Get
        End Property

        ''' <summary>The names of the attributes that hold values.</summary>
        Public ReadOnly Property PropertyNames As ICollection
            Get
                Return values.Where(Function(p) p.Value.Count > 0).Select(Function(p) p.Value.PropertyName).ToList()
            End Get
        End Property

        Public Function Contains(ByVal propertyName As String) As Boolean
            Return values.ContainsKey(propertyName) AndAlso values(propertyName).Count > 0
        End Function

        Friend ReadOnly Property Changed As IEnumerable(Of PropertyValueCollection)
            Get
                Return values.Values.Where(Function(v) v.Changed).ToList()
            End Get
        End Property

        Friend ReadOnly Property All As IEnumerable(Of PropertyValueCollection)
            Get
                Return values.Values
            End Get
        End Property
    End Class

    Public Class PropertyValueCollection
        Implements IEnumerable

        Private ReadOnly list As New List(Of Object)
        Friend ReadOnly PropertyName As String
        Friend Changed As Boolean
        Friend WasLoaded As Boolean

        Friend Sub New(ByVal name As String)
            PropertyName = name
        End Sub

        Friend Sub Load(ByVal loaded As IEnumerable(Of Object))
            list.AddRange(loaded)
            WasLoaded = list.Count > 0
        End Sub

        ''' <summary>Nothing when empty, the value when one, an Object() when several. Setting
        ''' Nothing clears the values; setting a value replaces them.</summary>
        Public Property Value As Object
            Get
                If list.Count = 0 Then Return Nothing
                If list.Count = 1 Then Return list(0)
                Return list.ToArray()
            End Get
            Set(ByVal newValue As Object)
                list.Clear()
                If TypeOf newValue Is Object() Then
                    list.AddRange(DirectCast(newValue, Object()))
                ElseIf newValue IsNot Nothing Then
                    list.Add(newValue)
                End If
                Changed = True
            End Set
        End Property

        ''' <summary>
        ''' Read-only in this stub, so a value cannot be replaced by index, whereas .NET's
        ''' PropertyValueCollection indexer can also be set.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return list(index)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return list.Count
            End Get
        End Property

        Public Function Add(ByVal value As Object) As Integer
            list.Add(value)
            Changed = True
            Return list.Count - 1
        End Function

        Public Function Contains(ByVal value As Object) As Boolean
            Return list.Contains(value)
        End Function

        ''' <summary>
        ''' A value that is not in the list is ignored here, though the property is still marked
        ''' changed; .NET's PropertyValueCollection.Remove throws ArgumentException for it.
        ''' </summary>
        Public Sub Remove(ByVal value As Object)
            list.Remove(value)
            Changed = True
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.ToList().GetEnumerator()
        End Function
    End Class
End Namespace
