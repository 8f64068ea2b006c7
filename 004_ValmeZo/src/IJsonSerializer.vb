Imports Sydadex.Sql

''' <summary>
''' Json serializers
''' </summary>
Public Interface IJsonSerializer
  ''' <summary>
  ''' Retrieves the serialized object
  ''' </summary>
  ReadOnly Property Serialize As Object
End Interface
