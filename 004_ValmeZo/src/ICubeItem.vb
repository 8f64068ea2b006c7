Imports Sydadex.Sql

''' <summary>
''' Subitems makes items recursive, so a full walk must descend every level.
''' </summary>
Public Interface ICubeItem

#Region "Identity"
    Property [Guid]() As String

    Property Name() As String
    Property AutomaticName As Boolean
#End Region
    Property Expression As IExpression

    ''' <summary>
    ''' Árbol de ítems en el cubo
    ''' </summary>
    Property Subitems As List(Of ICubeItem)

End Interface
