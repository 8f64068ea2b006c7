Imports System.Runtime.CompilerServices
Imports DevExpress.Xpf.Grid
Imports ValmeZo

Namespace Reports

    Partial Public Class QueryColumnViewModel

        ''' <summary>The report asks its views to show their data again: every binding reads anew.</summary>
        Public Overridable Sub OnReportUpdateRequested()
            RaisePropertyChanged(String.Empty)
        End Sub

        Public Sub RaiseFontPropertiesChanged()
            RaisePropertyChanged(NameOf(FontProperties))
        End Sub

        ''' <summary>The column takes that business item in place of its own.</summary>
        Public Sub SustituirObjeto(item As ICommonBusinessItem)
            Column.SustituirObjeto(item)
        End Sub

        Public ReadOnly Property ActualAggregationFunction As AggregationTypes
            Get
                Return Column.AggregationFunction
            End Get
        End Property

        Public ReadOnly Property Expression As ExpressionFilterable
            Get
                Return Column.SydadexExpression
            End Get
        End Property

    End Class

    ''' <summary>MetodosColumnas called on the columns themselves.</summary>
    Public Module ExtensionesDeQueryColumnCollection

        <Extension>
        Public Function ViewModels(columns As QueryColumnCollection) As QueryColumnViewModelCollection
            Return MetodosColumnas.ViewModels(columns)
        End Function

        <Extension>
        Public Sub DesVincular(columns As QueryColumnCollection)
            MetodosColumnas.DesVincular(columns)
        End Sub

    End Module

    Partial Public Class TableViewExtendido

        ''' <summary>Raised before the grid lays its rows out again; RootRowsContainer then holds the new rows.</summary>
        Protected Overridable Sub RaiseBeforeLayoutRefresh(e As DevExpress.Xpf.Core.CancelRoutedEventArgs)
        End Sub

        Private ReadOnly _RootRowsContainer As New DetailRowsContainer

        ''' <summary>One RowData a row of the grid, each pointed at the row it shows now.</summary>
        Protected ReadOnly Property RootRowsContainer As DetailRowsContainer
            Get
                Dim grid = TryCast(DataControl, GridControl)
                Dim count = If(grid Is Nothing, 0, grid.VisibleRowCount)
                While _RootRowsContainer.Items.Count > count
                    _RootRowsContainer.Items.RemoveAt(_RootRowsContainer.Items.Count - 1)
                End While
                While _RootRowsContainer.Items.Count < count
                    _RootRowsContainer.Items.Add(New RowData)
                End While
                For i = 0 To count - 1
                    _RootRowsContainer.Items(i).Row = grid.GetRow(i)
                Next
                Return _RootRowsContainer
            End Get
        End Property

    End Class

    ''' <summary>Holds the panel views of a report; they ask it to look at its clear-selection command again.</summary>
    Public Class PanelProvider
        Inherits ContentControl

        Public Property ClearSelectionCommand As Comando
    End Class

End Namespace

Partial Public Class Nodo

    ''' <summary>True when the node is one of several selected together, so a drag takes them all.</summary>
    Public ReadOnly Property EstaCompartiendoSeleccion As Boolean
        Get
            Return IsMultipleSelected
        End Get
    End Property

End Class

Partial Public Class Nodo

    ''' <summary>What the Delete key does on the node.</summary>
    Public Property ComandoSup As Comando

    ''' <summary>The commands that act on all the nodes selected together.</summary>
    Public Property ComandosGrupoSeleccionado As IEnumerable(Of Comando)

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        If e.Key = System.Windows.Input.Key.Delete AndAlso ComandoSup IsNot Nothing AndAlso ComandoSup.CanExecute(Nothing) Then
            ComandoSup.Execute(Nothing)
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

End Class

Partial Public Class DragDropHelper

    ''' <summary>Drags several objects, mainObj standing for them where one object of its type is read.</summary>
    Public Sub DoMultiDragDrop(format As String, texts As IEnumerable(Of String), type As Type, mainObj As Object, objs As IEnumerable)
        Dim data As New DataObject
        If format IsNot Nothing Then data.SetData(format, String.Join(vbCrLf, texts))
        data.SetData(GetType(MultiDrag), objs.Cast(Of Object).ToList)
        data.SetData(type, mainObj)
        Run(data, mainObj)
    End Sub

End Class
