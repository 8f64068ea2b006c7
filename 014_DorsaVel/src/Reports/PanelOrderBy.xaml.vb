' Lets the user edit a query's sort order through two observable lists bound via the data context.
' One holds the columns with a positive OrderByPosition, sorted by it; the other holds those at
' zero. GuardarCambios writes the list order back as 1-based positions and resets every column
' left out. A column with a negative position appears in neither list, so saving resets it to
' zero.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports ValmeZo

Namespace Reports
Public Class PanelOrderBy
    Inherits Paneles.PanelBase

    Public ReadOnly Property Query As Query
    Public Property ColumnasOrden As ObservableCollection(Of ColumnaOrden)
    Public Property ColumnasDisponibles As ObservableCollection(Of ColumnaOrden)

    Public Sub New(c As Query)
        MyBase.New(Common.Language.Literals.ConfigureOrderBy)
        Query = c
        ' Esta llamada es exigida por el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        ColumnasOrden = New ObservableCollection(Of ColumnaOrden)(c.Columns.Where(Function(col) col.OrderByPosition > 0).OrderBy(Function(col) col.OrderByPosition).Select(Function(col) New ColumnaOrden(col)))
        ColumnasDisponibles = New ObservableCollection(Of ColumnaOrden)(c.Columns.Where(Function(col) col.OrderByPosition = 0).Select(Function(col) New ColumnaOrden(col)))
        Me.DataContext = New Clon(Me)

        Me.StartSize = New Size(450, 350)

        Me.CerrarSinPreguntar = True

        Me.AcceptIconVisible = False

        Me.Modificado = True

    End Sub




    Public Overrides Function GuardarCambios() As Boolean

        For Each c In Me.Query.Columns
            ' Matching is by reference to the query's own column object.
            Dim columnaOrden As ColumnaOrden = Me.ColumnasOrden.FirstOrDefault(Function(columna) columna.Columna Is c)
            If columnaOrden Is Nothing Then
                c.OrderByPosition = 0
                ' Direction is reset too, so a removed column keeps no stale descending flag.
                c.IsDescending = False
            Else
                ' For example, ColumnasOrden holding B then A gives B position 1 and A position 2.
                c.OrderByPosition = Me.ColumnasOrden.IndexOf(columnaOrden) + 1
                c.IsDescending = columnaOrden.IsDescending
            End If
        Next
        Return True
    End Function

End Class
End Namespace
