''' <summary>
''' The variables of an engine: a stack of dictionaries with the newest on top. A name is looked
''' up from the top down, so an inner layer hides the same name in the outer ones.
''' </summary>
Friend Class ExpressionStack
    Private ReadOnly Engine As EngineContext
    Private ReadOnly Layers As New Stack(Of ExpressionDictionary)

    Public Sub New(engine As EngineContext)
        Me.Engine = engine
    End Sub

    Public Sub Push(dic As ExpressionDictionary)
        Layers.Push(dic)
    End Sub

    Public Function Pop() As ExpressionDictionary
        Return Layers.Pop()
    End Function

    Public Function ContainsKey(key As String) As Boolean
        Return Layers.Any(Function(layer) layer.ContainsKey(key))
    End Function

    Public Function GetIfExists(key As String) As IExpression
        For Each layer In Layers
            If layer.ContainsKey(key) Then Return layer(key)
        Next
        Return Nothing
    End Function

    Public Function Item(key As String) As IExpression
        If Not ContainsKey(key) Then Throw New KeyNotFoundException(key)
        Return GetIfExists(key)
    End Function

    Public ReadOnly Property Keys As IEnumerable(Of String)
        Get
            Return Layers.SelectMany(Function(layer) layer.Keys).Distinct(StringComparer.OrdinalIgnoreCase).ToList
        End Get
    End Property

    ''' <summary>
    ''' All the variables in one dictionary, each name with its innermost value.
    ''' </summary>
    Public ReadOnly Property Dictionary As ExpressionDictionary
        Get
            Dim result As New ExpressionDictionary
            For Each layer In Layers.Reverse
                For Each key In layer.Keys
                    result.AddOrUpdate(key, layer(key))
                Next
            Next
            Return result
        End Get
    End Property
End Class
