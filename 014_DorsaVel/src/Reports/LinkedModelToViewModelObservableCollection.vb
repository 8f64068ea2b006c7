Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Namespace Reports
    ''' <summary>
    ''' View models of a collection of models, one for each, kept in the same order as the models
    ''' change until Desvincular.
    ''' </summary>
    Public Class LinkedModelToViewModelObservableCollection(Of TModel, TViewModel As IDisposable)
        Inherits ObservableCollection(Of TViewModel)

        Protected ReadOnly Models As ObservableCollection(Of TModel)
        Private ReadOnly ViewModelConstructor As Func(Of TModel, TViewModel)
        Private ReadOnly ViewModelsOf As New Dictionary(Of TModel, TViewModel)

        Protected Sub New(models As ObservableCollection(Of TModel), viewModelConstructor As Func(Of TModel, TViewModel))
            Me.Models = models
            Me.ViewModelConstructor = viewModelConstructor
            ActualizarViewModelsColumnas(models, New NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset))
            AddHandler models.CollectionChanged, AddressOf ActualizarViewModelsColumnas
        End Sub

        Public Function GetViewModel(model As TModel) As TViewModel
            Dim vm As TViewModel = Nothing
            ViewModelsOf.TryGetValue(model, vm)
            Return vm
        End Function

        ''' <summary>Rebuilds the list from the models, reusing the view models of models still there.</summary>
        Protected Overridable Sub ActualizarViewModelsColumnas(sender As Object, e As NotifyCollectionChangedEventArgs)
            For Each gone In ViewModelsOf.Keys.Except(Models).ToList
                ViewModelsOf(gone).Dispose()
                ViewModelsOf.Remove(gone)
            Next
            Clear()
            For Each model In Models
                If Not ViewModelsOf.ContainsKey(model) Then ViewModelsOf(model) = ViewModelConstructor(model)
                Add(ViewModelsOf(model))
            Next
        End Sub

        ''' <summary>Stops following the models and disposes the view models.</summary>
        Public Sub Desvincular()
            RemoveHandler Models.CollectionChanged, AddressOf ActualizarViewModelsColumnas
            For Each vm In ViewModelsOf.Values
                vm.Dispose()
            Next
            ViewModelsOf.Clear()
            Clear()
        End Sub

    End Class
End Namespace
