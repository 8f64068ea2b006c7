Imports System.Collections.Specialized
Imports System.Runtime.CompilerServices
Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' A column of a panel's query, with how charts draw it and how the user types its values when
''' the dashboard takes data input.
''' </summary>
Public Class SydadexQueryColumn
    Inherits QueryColumn

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(query As SydadexQuery, businessItem As ICommonBusinessItem)
        MyBase.New(query, businessItem)
    End Sub

    Public Sub New(query As SydadexQuery, name As String)
        MyBase.New(query, name)
    End Sub

    Public Sub New(query As SydadexQuery, column As QueryColumn)
        MyBase.New(query, column)
    End Sub

    Public Shadows ReadOnly Property Query As SydadexQuery
        Get
            Return TryCast(MyBase.Query, SydadexQuery)
        End Get
    End Property

    Public Function Panel() As DataPanel
        Return Query?.Panel
    End Function

    ''' <summary>
    ''' Whether a selection of this column's values filters the other panels.
    ''' </summary>
    Public Property IsFilteringWhenSelected As Boolean = True

    Public Property ChartShowOnSecondaryAxis As Boolean

    ''' <summary>
    ''' The series type the column is drawn with, when it differs from the panel's chart.
    ''' </summary>
    Public Property ChartSerieType As PanelType

    Public Property DataInputType As ColumnDataInputType

    ''' <summary>
    ''' The Sydadex SQL whose first column gives the values to choose from, for
    ''' ResultadoDeOtraConsulta.
    ''' </summary>
    Public Property ValuesSql As String

    Public Property EsColumnaDataInput As Boolean

    <NoSerialize> Public ReadOnly Property EsIndicador As Boolean
        Get
            Return IsMeasure
        End Get
    End Property

End Class

''' <summary>
''' The columns of a panel's query.
''' </summary>
Public Class SydadexQueryColumnCollection
    Inherits QueryColumnCollection

    Public Sub New(query As SydadexQuery)
        MyBase.New(query)
    End Sub

    Public Sub New(query As SydadexQuery, cols As IEnumerable(Of IQueryColumn))
        MyBase.New(query, cols)
    End Sub

    ''' <summary>
    ''' The base collection makes plain columns; each one is taken in as a SydadexQueryColumn.
    ''' </summary>
    Protected Overrides Sub InsertItem(index As Integer, item As QueryColumn)
        item = AsSydadexColumn(item)
        If item IsNot Nothing Then AddHandler item.VisibilityChanged, AddressOf OnColumnVisibilityChanged
        MyBase.InsertItem(index, item)
    End Sub

    Protected Overrides Sub RemoveItem(index As Integer)
        RemoveHandler Me(index).VisibilityChanged, AddressOf OnColumnVisibilityChanged
        MyBase.RemoveItem(index)
    End Sub

    ''' <summary>
    ''' Raised when a column of the collection is shown or hidden.
    ''' </summary>
    Public Event ColumnVisibilityChanged As EventHandler

    Private Sub OnColumnVisibilityChanged(sender As Object, e As EventArgs)
        RaiseEvent ColumnVisibilityChanged(sender, e)
    End Sub

    Protected Overrides Sub SetItem(index As Integer, item As QueryColumn)
        MyBase.SetItem(index, AsSydadexColumn(item))
    End Sub

    Private Function AsSydadexColumn(item As QueryColumn) As QueryColumn
        If item Is Nothing OrElse TypeOf item Is SydadexQueryColumn Then Return item
        Return New SydadexQueryColumn(CType(Query, SydadexQuery), item)
    End Function

    Public Function Dimensiones() As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) Not c.IsMeasure).ToList
    End Function

    Public Function DimensionesUtiles() As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) c.IsEnabled AndAlso Not c.IsMeasure).ToList
    End Function

    Public Function IndicadoresUtiles() As IEnumerable(Of QueryColumn)
        Return Me.Where(Function(c) c.IsEnabled AndAlso c.IsMeasure).ToList
    End Function

    Public Function DimensionsOfType(Of T)() As IEnumerable(Of QueryColumn)
        Return Dimensiones.Where(Function(c) c.BusinessItem()?.DataType Is GetType(T)).ToList
    End Function

    Public Function DimensionsOfDistinctType(Of T)() As IEnumerable(Of QueryColumn)
        Return Dimensiones.Where(Function(c) c.BusinessItem()?.DataType IsNot GetType(T)).ToList
    End Function

    ''' <summary>
    ''' The indicators whose values in the table are not numbers.
    ''' </summary>
    Public Function IndicadoresNoNumericos(table As DataTable) As IEnumerable(Of QueryColumn)
        Return IndicadoresUtiles.Where(Function(c) table IsNot Nothing AndAlso table.Columns.Contains(c.AliasInterno) AndAlso
                                           Not IsNumericType(table.Columns(c.AliasInterno).DataType)).ToList
    End Function

    Private Shared Function IsNumericType(type As Type) As Boolean
        Select Case Type.GetTypeCode(type)
            Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                 TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                Return True
            Case Else
                Return False
        End Select
    End Function

    Public Function DimensionesGeograficas() As IEnumerable(Of QueryColumn)
        Return DimensionesUtiles.Where(Function(c) c.EsDimensionGeografica).ToList
    End Function

End Class

Public Module ExtensionesDeCoordinate

    ''' <summary>
    ''' The coordinate of the place named name, compared without case; Nothing when none is.
    ''' </summary>
    <Extension>
    Public Function FindCoordinateFor(coordinates As IEnumerable(Of Coordinate), name As String) As Coordinate
        Return coordinates?.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
    End Function

End Module
