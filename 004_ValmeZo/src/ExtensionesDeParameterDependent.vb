' Turns the key/value parameters of an IParameterDependent into variables of a new EngineContext.
' UpdateParameters copies incoming values onto the object's own parameters, then notifies it with
' only those of its parameters whose key appears among the incoming ones.
Imports Sydadex.Sql

Public Module ExtensionesDeParameterDependent
    <System.Runtime.CompilerServices.Extension()>
    Public Function EngineContext(pd As IParameterDependent) As EngineContext
        Dim context As New EngineContext
        ' A null pd still yields an empty context rather than failing.
        If pd IsNot Nothing Then
            For Each param In pd.Parameters.EmptyIfNull()
                context.AddVariables(param.Key, param.Value)
            Next
        End If

        Return context
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Sub UpdateParameters(pd As IParameterDependent, parameters As IEnumerable(Of Parameter))
        CopyValuesFrom(pd.Parameters, parameters)
        ' The sequence passed to OnParametersUpdated is deferred, so the key filter runs when the
        ' handler enumerates it.
        pd.OnParametersUpdated(pd.Parameters.Where(Function(param) parameters.Any(Function(p) p.Key = param.Key)))

    End Sub

End Module
