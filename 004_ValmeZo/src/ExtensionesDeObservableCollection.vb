Option Strict On
Imports System.Collections.ObjectModel
Imports System.Runtime.CompilerServices


Public Module ExtensionesDeObservableCollection
    ''' <summary>
    ''' Realiza una acción sobre cada elemento de la colección
    ''' </summary>
    <Extension>
    Public Sub ForEach(Of TSource)(collection As ObservableCollection(Of TSource), action As Action(Of TSource))
        For Each item In collection
            action.Invoke(item)
        Next
    End Sub
End Module
