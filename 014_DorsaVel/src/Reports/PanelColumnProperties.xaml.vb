' Builds a column-properties panel from a shared registry that holds one module factory per view.
' The static constructor registers the General, Format and ColumnFormat views. Each new panel
' calls every factory for its column and query, then adds each module as a page and its ribbon
' button, if it has one. The requested start view is selected once the panel loads. Saving first
' asks every module whether it can save, and only then saves them all, in SaveOrder.
Imports DevExpress.Xpf.Bars
Imports DevExpress.Xpf.Docking
Imports DevExpress.Xpf.Layout
Imports DevExpress.Xpf.WindowsUI
Imports ValmeZo
Imports DevExpress.Xpf.DemoBase
Imports System.Windows.Controls.Primitives
Imports DevExpress.Xpf.NavBar
Imports DevExpress.Xpf.Ribbon
Imports System.Linq

#Region " Imports "

Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports DevExpress.Xpf.Layout.Core

Imports DevExpress.Xpf.Printing
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraPrinting

#End Region ' Imports
Namespace Reports
Partial Public Class PanelColumnProperties
    Inherits Paneles.PanelBase

    ''' <summary>
    ''' This registry is shared by all panels, so registrations affect every panel constructed
    ''' afterwards.
    ''' </summary>
    Private Shared ReadOnly RegisteredModules As New Dictionary(Of VistasPropiedadesColumna, Func(Of QueryColumn, Query, PanelColumnModuleBase))

    Shared Sub New()
        RegisterModule(VistasPropiedadesColumna.General, Function(col, query) New PanelColumnGeneralModule(col, query))
        RegisterModule(VistasPropiedadesColumna.Format, Function(col, query) New PanelColumnFormatModule(col))
        RegisterModule(VistasPropiedadesColumna.ColumnFormat, Function(col, query) New PanelColumnStyleDefaultModule(col))
    End Sub

    Public Shared Sub RegisterModule(view As VistasPropiedadesColumna, fabric As Func(Of QueryColumn, Query, PanelColumnModuleBase))

        ' Indexer assignment replaces an existing factory for the same view instead of throwing as
        ' Add would.
        RegisteredModules(view) = fabric

    End Sub

    Private _VistaSeleccionada As VistasPropiedadesColumna
    <Paneles.PanelBase.EvitarModificado>
    Public Property VistaSeleccionada As VistasPropiedadesColumna
        Get
            Return Me._VistaSeleccionada
        End Get
        Set(value As VistasPropiedadesColumna)
            Me._VistaSeleccionada = value
            ' If no module is linked to the value, FirstOrDefault yields Nothing and the page
            ' selection is cleared.
            PageView.SelectedItem = Modules?.FirstOrDefault(Function(m) m.LinkedView = value)
        End Set
    End Property

    Friend ReadOnly Modules As IEnumerable(Of PanelColumnModuleBase)
    Private ReadOnly _StartView As VistasPropiedadesColumna
    Public Sub New(c As QueryColumn, con As Common.Query, v As VistasPropiedadesColumna)

        Me.New(c, con)
        _StartView = v
    End Sub

    Private Sub New(c As QueryColumn, con As Common.Query)
        MyBase.New(Common.Language.Literals.ColumnProperties)
        InitializeComponent()
        ' ToList runs each factory exactly once. Without it, every enumeration of Modules would
        ' create fresh modules, and the ones shown in PageView would not be the ones saved.
        Modules = RegisteredModules.Values.Select(Function(fabric) fabric(c, con)).ToList
        For Each m In Modules
            PageView.Items.Add(m)
            If m.RibbonButton IsNot Nothing Then RibbonGroup.Items.Add(m.RibbonButton)
        Next
        DataContext = New Clon(Me)
    End Sub

    Private Sub PanelBase_Loaded(sender As Object, e As RoutedEventArgs)
        ' When the start view already equals the current field value, neither the setter nor the
        ' notification runs.
        If _StartView <> Me.VistaSeleccionada Then
            Me.VistaSeleccionada = _StartView
            Me.NotifySomePropertiesMightHaveChanged
        End If
    End Sub

    Public Overrides Function GuardarCambios() As Boolean

        ' OrderBy is deferred, so each loop below re-sorts, but both walk the modules in the same
        ' SaveOrder sequence.
        Dim modulosOrdenados = Me.Modules.OrderBy(Of Int32)(Function(m) m.SaveOrder)

        For Each Module1 In modulosOrdenados 'Primer bucle para distinguir los elementos que no pueden cerrar el panel del resto
            ' One refusing module returns False before any module's SaveChanges runs, so
            ' validation never leaves a partial save.
            If Not Module1.CanSaveChanges() Then Return False
        Next

        'Segundo bucle para haber pasado ya las precondiciones que puedan no permitir guardar cambios
        For Each Module1 In modulosOrdenados
            Module1.SaveChanges()
        Next


        Return True

    End Function


End Class
End Namespace
