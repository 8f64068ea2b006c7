Imports System.Runtime.CompilerServices

Public Module ExtensionesDeSqlStm
    ''' <summary>
    ''' Before an insert or update runs, has the program's IAddMissingColumnsAction (its Shared
    ''' ExecuteIfNeeded) create the target table or add the columns the statement's loads ask for.
    ''' A program without that action adds nothing.
    ''' </summary>
    <Extension>
    Public Sub AddMissingColumns(stm As SqlStm, engine As EngineContext)
        Dim actionType = GetType(IAddMissingColumnsAction).ConcreteType
        Dim executeIfNeeded = actionType?.GetMethod("ExecuteIfNeeded", Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
        executeIfNeeded?.Invoke(Nothing, New Object() {stm, engine})
    End Sub
End Module
