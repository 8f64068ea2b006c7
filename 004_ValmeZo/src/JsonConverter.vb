''' <summary>
''' JSON through the IJsonConverter implementation that the program loads (found by reflection).
''' </summary>
Public MustInherit Class JsonConverter
    Implements IStatic

    ''' <summary>
    ''' Together with MustInherit, the private constructor keeps outside code from creating or
    ''' deriving from the class, so only its shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub

    Private Shared _Implementation As IJsonConverter

    Private Shared ReadOnly Property Implementation As IJsonConverter
        Get
            ' On the first call, the implementation is made through Create on the IJsonConverter
            ' type, and every later call reuses that same instance.
            If _Implementation Is Nothing Then _Implementation = DirectCast(GetType(IJsonConverter).Create(Nothing), IJsonConverter)
            Return _Implementation
        End Get
    End Property

    Public Shared Function Convert(dic As IDictionary) As String
        Return Implementation.Convert(dic)
    End Function

    Public Shared Function Convert(dt As DataTable) As String
        Return Implementation.Convert(dt)
    End Function

    ''' <summary>
    ''' Parses JSON text into a StringDictionary of values, the opposite direction from the
    ''' IDictionary overload.
    ''' </summary>
    Public Shared Function Convert(json As String) As StringDictionary(Of Object)
        Return Implementation.Convert(json)
    End Function

    Public Shared Function JsonSerialize(obj As Object) As String
        Return Implementation.Serialize(obj)
    End Function

    Public Shared Function Deserialize(json As String) As Object
        Return Implementation.Deserialize(json)
    End Function
End Class
