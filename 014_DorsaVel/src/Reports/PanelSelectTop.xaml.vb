' Edits a query's TOP settings: the limit, the percent flag, the order-by columns and the group-by
' columns. The constructor splits the query's columns into used and unused ordering lists for
' ControlOrdenacion and copies TopGroupBy into DataTarget, which listGroup shows. Columns dragged
' from the ordering lists join the group list. The query is changed only in GuardarCambios.
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel.Paneles
Imports System.Windows

Namespace Reports

    Public Class PanelSelectTop
        Inherits PanelBase
        Implements ISortableListControl(Of QueryColumn)

        <ModelProperty> Public Property IsTop As Boolean
        <ModelProperty> Public Property TopLimit As Integer
        <ModelProperty> Public Property IsPercent As Boolean

        Public Property TopOrderByColumns As Collections.ObjectModel.ObservableCollection(Of ColumnaOrden)
        Public Property TopOrderByColumnsNotUsed As Collections.ObjectModel.ObservableCollection(Of ColumnaOrden)

        Private _TopGroupBy As Collections.ObjectModel.ObservableCollection(Of QueryColumn)
        Public Property DataTarget As Collections.ObjectModel.ObservableCollection(Of QueryColumn) Implements ISortableListControl(Of QueryColumn).DataTarget
            Get
                Return Me._TopGroupBy
            End Get
            Set
                Me._TopGroupBy = Value
            End Set
        End Property

        Private _DialectAllowPercen As Boolean

        Public ReadOnly Property AllowPercent As Boolean
            Get
                ' Percent needs both the dialect's permission and TOP to be on.
                Return Me._DialectAllowPercen AndAlso Me.IsTop
            End Get
        End Property

        Public ReadOnly Property Query As Query

        Public ReadOnly Property RemoveTopGroupCommand As Comando

        Public Sub New(q As Query)
            MyBase.New(Common.Language.Literals.ConfigureOrderBy)
            InitializeComponent()
            Query = q
            EstablecerViewModel(q, False)
            ' Columns already in TopOrderBy become used, keeping their direction; every other
            ' query column goes to the unused list.
            TopOrderByColumns = New Collections.ObjectModel.ObservableCollection(Of ColumnaOrden)(
                q.TopOrderBy.Select(Function(kv) New ColumnaOrden(kv.Key) With {.IsDescending = kv.Value = OrderMode.Descending}))
            TopOrderByColumnsNotUsed = New Collections.ObjectModel.ObservableCollection(Of ColumnaOrden)(
                q.Columns.Where(Function(c) Not q.TopOrderBy.ContainsKey(c)).Select(Function(c) New ColumnaOrden(c)))
            ' A null TopGroupBy starts as an empty group list.
            DataTarget = New Collections.ObjectModel.ObservableCollection(Of QueryColumn)(If(q.TopGroupBy, Enumerable.Empty(Of QueryColumn)()))
            ' The column to remove comes as the command parameter; anything that is not a
            ' QueryColumn disables it.
            _RemoveTopGroupCommand = New Comando(Sub(c) DataTarget.Remove(CType(c, QueryColumn)), Function(c) TypeOf c Is QueryColumn)
            ControlOrdenacion.DataSource = TopOrderByColumnsNotUsed
            ControlOrdenacion.DataTarget = TopOrderByColumns
            listGroup.ItemsSource = DataTarget
            AcceptIconVisible = False
        End Sub

        Private Sub OnListGroupDrop(sender As Object, e As DragEventArgs) Handles listGroup.Drop
            Dim current = DragDropHelper.DraggingObject
            ' Only dragged collections are handled; they are treated as ordering columns when the
            ' first non-null item is one, and columns already grouped are skipped.
            If current Is Nothing OrElse Not TypeOf current Is IEnumerable Then
                Return
            End If

            If TypeOf DirectCast(current, IEnumerable).FirstNotNull Is ColumnaOrden Then
                For Each current_Continue In DirectCast(current, IEnumerable)
                    Dim col = DirectCast(current_Continue, ColumnaOrden)
                    If Not DataTarget.Contains(col.Columna) Then
                        DataTarget.Add(col.Columna)
                    End If
                Next
            End If
        End Sub

        Public Overrides Function GuardarCambios() As Boolean
            ' Grouping without ordering columns is refused, for example grouping by a region with
            ' no order column.
            If Not Me.DataTarget.IsNullOrEmpty AndAlso Me.ControlOrdenacion.DataTarget.Count = 0 Then
                UserInteraction.Box(Global.ValmeZo.Language.Literals.WhenGroupColumnsExistsNeedTospecifyOrderColumns)
                Return False
            End If

            ' TopOrderBy is cleared and rebuilt from TopOrderByColumns, with IsDescending mapped
            ' to Descending or Ascending.
            Me.Query.TopGroupBy = Me.DataTarget
            Me.Query.TopOrderBy.Clear()

            For Each orden In Me.TopOrderByColumns
                Me.Query.TopOrderBy.Add(orden.Columna, If(orden.IsDescending, OrderMode.Descending, OrderMode.Ascending))
            Next

            Return MyBase.GuardarCambios()
        End Function
    End Class

End Namespace
