Imports System.ComponentModel
Imports DevExpress.Xpf.Bars
Imports ValmeZo
Imports ValmeZo.Language

Namespace Reports
    ''' <summary>
    ''' What the grid and the trees show and do for one query column: its state and the commands
    ''' of its context menu.
    ''' </summary>
    Public Class QueryColumnViewModel
        Implements INotifyPropertyChanged, IDisposable

        ''' <summary>
        ''' Each property reads from or writes to this column, so the view model holds no copy of
        ''' the column's state; its only own state is IsBeingUpdated.
        ''' </summary>
        Private ReadOnly _Column As QueryColumn

        Public Sub New(columna As QueryColumn)
            _Column = columna
            ' Every command that changes the column asks IsEditAllowed, and sorting asks
            ' IsReorderAllowed, so a subclass can disable these commands by overriding those two
            ' functions.
            PropiedadesColumnaCommand = New Comando(Literals.Properties, Sub() OpenColumnProperties(VistasPropiedadesColumna.General), Function() IsEditAllowed())
            FormatoCommand = New Comando(Literals.Format, Sub() OpenColumnProperties(VistasPropiedadesColumna.Format), Function() IsEditAllowed())
            ' The filter command also needs the column to have an expression, because the filter
            ' window is opened on Column.SydadexExpression.
            PropiedadesFiltroColumnaCommand = New Comando(Literals.FilterProperties, Sub() PanelPropiedadesFiltro.AbrirModificarFiltroColumna(Column.SydadexExpression), Function() IsEditAllowed() AndAlso Column.SydadexExpression IsNot Nothing)
            OrdenarColumnaCommand = New Comando(Literals.Sort, Sub() Paneles.VentanaBase.MostrarVentana(New PanelOrderBy(Query)), Function() IsReorderAllowed())
            ' Enable and Disable each check IsEnabled, so only one of them is available at a time.
            ' The setter raises PropertyChanged, so the command state can be read again.
            ActivarColumnaCommand = New Comando(Literals.Enable, Sub() IsEnabled = True, Function() IsEditAllowed() AndAlso Not IsEnabled)
            DesactivarColumnaCommand = New Comando(Literals.Disable, Sub() IsEnabled = False, Function() IsEditAllowed() AndAlso IsEnabled)
            EliminarColumnaCommand = New Comando(Literals.DeleteColumn, Sub() Column.Eliminar(), Function() IsEditAllowed())
            ' Eliminar is called on each column of a list copied with ToList, not on Columns
            ' itself while it is being enumerated.
            DeleteAllColumnsCommand = New Comando(Literals.DeleteAllColumns, Sub() Columns.ToList.ForEach(Sub(c) c.Eliminar()), Function() IsEditAllowed())
            ' This is only offered for columns that are not calculated yet, since the replacement
            ' sets IsCalculated.
            ReplaceByCalculationCommand = New Comando(Literals.ReplaceByCalculation, Sub() ReplaceByCalculation(), Function() IsEditAllowed() AndAlso Not Column.IsCalculated)
            ' This takes the item as the command parameter. The can-execute check refuses any
            ' parameter that is not an ICommonBusinessItem, and TryDropItem relies on that.
            SustituirCommand = New Comando(Literals.ReplaceWith, Sub(o) Column.SustituirObjeto(CType(o, ICommonBusinessItem)), Function(o) IsEditAllowed() AndAlso TypeOf o Is ICommonBusinessItem)
            ' The parameter is the view to search from; TryCast turns anything that is not a
            ' DependencyObject into Nothing. Only the column's business item decides whether the
            ' command can run.
            LocalizeBusinessItemOnCatalogCommand = New Comando(Literals.LocateInCatalog, Sub(view) LocalizeBusinessItemOnCatalog(Column.BusinessItem, TryCast(view, DependencyObject)), Function() Column.BusinessItem IsNot Nothing)
            ' This is built once from the business item the column has at construction time.
            OpenDocumentationCommand = ExtensionesDeDocumentable.CreateOpenDocumentationCommand(Column.BusinessItem)
        End Sub

        Public ReadOnly Property Column As QueryColumn
            Get
                Return _Column
            End Get
        End Property

        Public ReadOnly Property Query As Query
            Get
                Return Column.Query
            End Get
        End Property

        Public ReadOnly Property Columns As QueryColumnCollection
            Get
                Return Column.Columns
            End Get
        End Property

        ''' <summary>
        ''' The setter writes to the column and then raises the change, so bindings read the new
        ''' value back through the getter.
        ''' </summary>
        Public Property Visible As Boolean
            Get
                Return Column.IsVisible
            End Get
            Set(value As Boolean)
                Column.IsVisible = value
                RaisePropertyChanged(NameOf(Visible))
            End Set
        End Property

        Public Property IsEnabled As Boolean
            Get
                Return Column.IsEnabled
            End Get
            Set(value As Boolean)
                Column.IsEnabled = value
                RaisePropertyChanged(NameOf(IsEnabled))
            End Set
        End Property

        Public ReadOnly Property AliasInterno As String
            Get
                Return Column.AliasInterno
            End Get
        End Property

        ''' <summary>
        ''' AliasInterno raises nothing by itself, because it only reads the column; code that
        ''' renames the column calls this so that bindings show the new alias.
        ''' </summary>
        Public Sub NotifyAliasInternoMightHaveChanged()
            RaisePropertyChanged(NameOf(AliasInterno))
        End Sub

        ''' <summary>True while the view model itself changes its column, so its own changes are not echoed.</summary>
        Public Property IsBeingUpdated As Boolean

        Public ReadOnly Property OpenModalWindowOnCellDoubleClick As Boolean
            Get
                Return Column.OpenModalWindowOnCellDoubleClick
            End Get
        End Property

        ''' <summary>The column's own format; setting it sets the column's.</summary>
        Public Property Format As IFormat
            Get
                ' Unlike Visible and IsEnabled, the setter raises no PropertyChanged.
                Return Column.Format
            End Get
            Set(value As IFormat)
                Column.Format = value
            End Set
        End Property

        Public ReadOnly Property HyperlinkColumnAlias As String
            Get
                Return Column.HyperlinkColumnAlias
            End Get
        End Property

        Public Function HasHyperlinkFieldDefined() As Boolean
            Return Column.HasHyperlinkFieldDefined()
        End Function

        Public ReadOnly Property ConditionalFormatting As String
            Get
                Return Column.ConditionalFormatting
            End Get
        End Property

        Public Overridable ReadOnly Property FontProperties As IFontProperties
            Get
                Return Column.FontProperties
            End Get
        End Property

        ''' <summary>
        ''' The base class allows everything. Returning False here or in IsEditAllowed greys out the
        ''' commands that depend on it.
        ''' </summary>
        Protected Overridable Function IsReorderAllowed() As Boolean
            Return True
        End Function

        Protected Overridable Function IsEditAllowed() As Boolean
            Return True
        End Function

#Region " Commands "
        Public ReadOnly Property PropiedadesColumnaCommand As Comando
        Public ReadOnly Property FormatoCommand As Comando
        Public ReadOnly Property PropiedadesFiltroColumnaCommand As Comando
        Public ReadOnly Property OrdenarColumnaCommand As Comando
        Public ReadOnly Property ActivarColumnaCommand As Comando
        Public ReadOnly Property DesactivarColumnaCommand As Comando
        Public ReadOnly Property EliminarColumnaCommand As Comando
        Public ReadOnly Property DeleteAllColumnsCommand As Comando
        Public ReadOnly Property ReplaceByCalculationCommand As Comando
        Public ReadOnly Property SustituirCommand As Comando
        Public ReadOnly Property LocalizeBusinessItemOnCatalogCommand As Comando
        Public ReadOnly Property OpenDocumentationCommand As Comando

        ''' <summary>Opens the column's properties at a view; True when they were accepted.</summary>
        Public Function OpenColumnProperties(vista As VistasPropiedadesColumna) As Boolean
            Return Paneles.VentanaBase.MostrarVentana(New PanelColumnProperties(Column, Query, vista))
        End Function

        Private Sub ReplaceByCalculation()
            ' The flag is raised only around the change to IsCalculated. Listeners to the column
            ' can then tell that this change came from the view model. The flag is cleared before
            ' the properties window opens.
            IsBeingUpdated = True
            Column.IsCalculated = True
            IsBeingUpdated = False
            OpenColumnProperties(VistasPropiedadesColumna.General)
        End Sub

        ''' <summary>Context menu of the column in a view; the properties come first.</summary>
        Public Function PopUpItems(view As IColumnView) As IEnumerable(Of BarItem)
            ' The menu shows eight of the commands. Replacing, locating in the catalog and
            ' documentation are not part of it.
            Return DXFunctions.CreateBarItems({PropiedadesColumnaCommand, FormatoCommand, PropiedadesFiltroColumnaCommand, OrdenarColumnaCommand,
                                               ActivarColumnaCommand, DesactivarColumnaCommand, EliminarColumnaCommand, DeleteAllColumnsCommand}, True)
        End Function

        ''' <summary>A business item dropped on the column takes the place of the column's object.</summary>
        Public Function TryDropItem(obj As Object) As Boolean
            ' This returns False without changing anything when the object is not a business item
            ' or editing is not allowed.
            If TypeOf obj Is ICommonBusinessItem AndAlso SustituirCommand.CanExecute(obj) Then
                SustituirCommand.Execute(obj)
                Return True
            End If
            Return False
        End Function
#End Region

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(name As String)
            ' An empty name, as OnReportUpdateRequested passes, makes WPF re-read every binding on
            ' this view model.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        Public Event Disposed As EventHandler

        ''' <summary>
        ''' Dispose only raises Disposed. LinkedModelToViewModelObservableCollection calls it when a
        ''' column leaves its collection and on Desvincular, so listeners should detach here.
        ''' </summary>
        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            RaiseEvent Disposed(Me, EventArgs.Empty)
        End Sub

    End Class
End Namespace
