' Lets the user pick query columns from an available list into an ordered list and choose each
' one's sort direction. Both lists are dependency properties exposed as DataSource and DataTarget
' through IExchangeListsControl. The constructor hands the control and its two named lists to an
' ExchangeListsHelper. ColumnaOrden wraps a QueryColumn with its own descending flag and a command
' that flips it.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Media
Imports DevExpress.Data
Imports DevExpress.Data.Filtering
Imports DevExpress.Xpf.Grid
Imports Microsoft.VisualBasic
Imports ValmeZo
Imports ValmeZo.Model
Imports ValmeZo.CommonData


''' <summary>
''' Permite seleccionar, ordenar y determinar el orden de un conjunto de columnas.
''' 
''' Visualmente es un moverelementos con una tabla en cada lado, que es reordenable.
''' Internamente mezcla listas y tal.
''' 
''' </summary>
Namespace Reports
Public Partial Class ControlOrdenacionConsulta
    Implements IExchangeListsControl(Of ColumnaOrden)

#Region "Campos"

    Private ReadOnly ExchangeLists As ExchangeListsHelper(Of ColumnaOrden)

    Public Shared ReadOnly ColumnasOrdenProperty As DependencyProperty = DependencyProperty.Register("ColumnasOrden", GetType(ObservableCollection(Of ColumnaOrden)), GetType(ControlOrdenacionConsulta))
    Public Shared ReadOnly ColumnasDisponiblesProperty As DependencyProperty = DependencyProperty.Register("ColumnasDisponibles", GetType(ObservableCollection(Of ColumnaOrden)), GetType(ControlOrdenacionConsulta))

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Backed by the ColumnasOrden dependency property, so a binding to that name and this property
    ''' share one collection.
    ''' </summary>
    Public Property DataTarget As ObservableCollection(Of ColumnaOrden) Implements IExchangeListsControl(Of ColumnaOrden).DataTarget
        Get
            Return GetValue(ColumnasOrdenProperty)
        End Get
        Set(value As ObservableCollection(Of ColumnaOrden))
            SetValue(ColumnasOrdenProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Backed by the ColumnasDisponibles dependency property; same sharing as DataTarget.
    ''' </summary>
    Public Property DataSource As ObservableCollection(Of ColumnaOrden) Implements IExchangeListsControl(Of ColumnaOrden).DataSource
        Get
            Return GetValue(ColumnasDisponiblesProperty)
        End Get
        Set(value As ObservableCollection(Of ColumnaOrden))
            SetValue(ColumnasDisponiblesProperty, value)
        End Set
    End Property

#End Region

#Region "Constructor"
    Public Sub New()
        InitializeComponent()

        ' Must follow InitializeComponent, since that call assigns the listDisponibles and
        ' listOrdenadas fields passed here.
        ExchangeLists = New ExchangeListsHelper(Of ColumnaOrden)(Me, listDisponibles, listOrdenadas)

    End Sub

#End Region

End Class

''' <summary>
''' Enriquece la columna para que se pueda invertir el orden, por decirlo de alguna manera.
''' De hecho solo eso.
''' </summary>
Public Class ColumnaOrden
    Inherits NotifyPropertyChanged

    Private _IsDescending As Boolean

    Public Property IsDescending As Boolean
        Get
            Return _IsDescending
        End Get
        Set(ByVal value As Boolean)
            _IsDescending = value
            RaisePropertyChanged("IsDescending")
        End Set
    End Property

    Friend ReadOnly Columna As QueryColumn

    Public ReadOnly Property AliasInterno As String
        Get
            Return Columna.AliasInterno
        End Get
    End Property

    Public ReadOnly Property Icono As ImageSource
        Get
            ' Read through the column's expression on every access rather than stored.
            Return Columna.SydadexExpression.Icon
        End Get
    End Property

    Public Property ToggleOrderModeCommand As Comando

    Public Sub New(c As QueryColumn)
        ' The command changes only this wrapper's flag; the wrapped column's IsDescending is not
        ' written back.
        ToggleOrderModeCommand = New Comando(Sub() IsDescending = Not IsDescending)
        Columna = c
        ' Copies the column's direction once at construction, and setting it through the property
        ' raises the change notification.
        IsDescending = Columna.IsDescending
    End Sub

End Class

End Namespace
