' Shows a modal panel for managing the filters of a MultiPredicate. ShowDialog builds the panel
' and hands it to VentanaBase.MostrarVentana, then returns that Boolean result. The list works
' directly on the multipredicate's Predicados collection. Commands add a filter through
' PanelNewPredicate, open its properties through PanelPropiedadesFiltro, switch IsEnabled, or
' delete it after asking the user. Setting SelectedPredicate makes the delete command's enabled
' state be checked again.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows
Imports System.Collections.ObjectModel

Imports ValmeZo
Imports DorsaVel.Paneles

Namespace Reports
Public Class PanelPredicatesManagement
    Inherits PanelBase
    Implements ISortableListControl(Of PredicateBase)

#Region " Constructor "
    Private _Predicates As ObservableCollection(Of PredicateBase)

    Private _SelectedPredicate As PredicateBase

    Private _Report As Common.ICommonReport
    Private _Sheet As Common.ICommonSheet

    Private ReadOnly Multipredicate As MultiPredicate

    ''' <summary>
    ''' Private, so ShowDialog is the only way in. multipredicate must not be Nothing, because its
    ''' Predicados is read here. sheet may be Nothing, which leaves Report Nothing as well.
    ''' </summary>
    Private Sub New(ByVal multipredicate As MultiPredicate, ByVal sheet As Common.ICommonSheet)
        MyBase.New(ValmeZo.Language.Literals.ManageFilters)
        InitializeComponent()
        _Sheet = sheet
        _Report = sheet?.Report
        Me.Multipredicate = multipredicate
        ' The list uses the multipredicate's own collection, so the add and delete commands change
        ' that collection directly.
        DataTarget = multipredicate.Predicados
        ' DataTarget is assigned on the line above, so the collection is already in place when the
        ' helper receives this panel and the predicateList control.
        Dim helper As New SortableListHelper(Of PredicateBase)(Me, predicateList)
        StartSize = New Size(375, 450)
        AcceptIconVisible = False
        MostrarBtnCancelar = False
        CerrarSinPreguntar = True

        Modificado = True

        DataContext = New Clon(Me)

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Coleccion de filtros que esta gestionando el panel actualmente.
    ''' </summary>
    ''' <value>Coleccion ObservableCollection de filtros</value>
    ''' <returns>Coleccion ObservableCollection de filtros gestionados por el panel actualmente.</returns>
    Public Property DataTarget() As ObservableCollection(Of PredicateBase) Implements ISortableListControl(Of PredicateBase).DataTarget
        Get
            Return _Predicates
        End Get
        Set(ByVal value As ObservableCollection(Of PredicateBase))
            _Predicates = value
        End Set
    End Property

    Public Property SelectedPredicate() As PredicateBase
        Get
            Return _SelectedPredicate
        End Get
        Set(ByVal value As PredicateBase)
            _SelectedPredicate = value
            ' Makes bound controls ask the delete command's CanExecute again whenever the
            ' selection changes.
            DeletePredicateCommand.RaiseCanExecuteChanged()
        End Set
    End Property

    Public ReadOnly Property Report() As Common.ICommonReport
        Get
            Return _Report
        End Get
    End Property

    Public ReadOnly Property Sheet() As Common.ICommonSheet
        Get
            Return _Sheet
        End Get
    End Property

#End Region

#Region " Command: New predicate "
    Private _NewPredicateCommand As New Comando(AddressOf NewPredicate)
    Public ReadOnly Property NewPredicateCommand() As Comando
        Get
            Return _NewPredicateCommand
        End Get
    End Property
    Private Sub NewPredicate()
        ' Sheet is Nothing when ShowDialog was called without one. If the result is Nothing, no
        ' filter is added.
        Dim newp = PanelNewPredicate.NewPredicate(Multipredicate.Catalog, Sheet)
        If newp IsNot Nothing Then
            Me.Multipredicate.Predicados.AddPredicate(newp)
        End If
    End Sub
#End Region

#Region " Command: Predicate properties "
    Private _PredicatePropertiesCommand As New Comando(AddressOf PredicateProperties,
                                                    Function(pred) pred IsNot Nothing)
    Public ReadOnly Property PredicatePropertiesCommand() As Comando
        Get
            Return _PredicatePropertiesCommand
        End Get
    End Property

    Private Sub PredicateProperties(ByVal pred As PredicateBase)
        ' Report is Nothing when the panel was opened without a sheet.
        PanelPropiedadesFiltro.AbrirModificarFiltro(pred, Report)
    End Sub
#End Region

#Region " Command: Change IsEnabled "
    Private _ChangeIsEnabledCommand As New Comando(AddressOf ChangeIsEnabled,
                                                    Function(pred) pred IsNot Nothing)
    Public ReadOnly Property ChangeIsEnabledCommand() As Comando
        Get
            Return _ChangeIsEnabledCommand
        End Get
    End Property

    Private Sub ChangeIsEnabled(pred As PredicateBase)
        ' Turns the filter on or off without removing it from the collection.
        pred.IsEnabled = Not pred.IsEnabled
    End Sub
#End Region

#Region " Command: Delete predicate "
    Private _DeletePredicateCommand As New Comando(AddressOf DeletePredicate,
                                                    Function(pred) pred IsNot Nothing)
    Public ReadOnly Property DeletePredicateCommand() As Comando
        Get
            Return _DeletePredicateCommand
        End Get
    End Property
    Private Sub DeletePredicate(pred As Predicate)
        ' The question shows the filter's readable text, and the filter is deleted only on a
        ' positive answer.
        If UserInteraction.Question(String.Format(ValmeZo.Language.Literals.AskWantDeleteFilterParameterBetweenQuotes, pred.ToReadableString)) Then
            pred.Delete()
        End If
    End Sub
#End Region

#Region " ShowDialog "

    Public Shared Function ShowDialog(multipredicate As MultiPredicate, Optional sheet As Common.ICommonSheet = Nothing) As Boolean
        Return VentanaBase.MostrarVentana(New PanelPredicatesManagement(multipredicate, sheet))
    End Function

#End Region

#Region " Row double click -> details "

    Private Sub ListViewItem_MouseDoubleClick(sender As Object, e As Input.MouseButtonEventArgs)
        Dim item As ListViewItem = DirectCast(sender, ListViewItem)
        ' Opens the properties directly, skipping the command's null check. DirectCast throws if
        ' the row's DataContext is not a PredicateBase.
        PredicateProperties(DirectCast(item.DataContext, PredicateBase))
    End Sub

#End Region
End Class

End Namespace
