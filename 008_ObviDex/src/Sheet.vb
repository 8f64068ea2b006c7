' Holds one sheet of a report: its identifier, name, propagation mode, image, layout, predicate
' set and data panels. Assigning Layout rebuilds Paneles from the layout's data panels and asks
' the owning Report to run its pending panels. Initialize may run only once; it binds the report
' and initializes each layout panel against a catalog. The predicate setters wrap incoming values
' in a MultiPredicate tied to the report's Dashboard, so Report should be set before they are
' used.
Imports System.ComponentModel
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Partial Public Class Sheet
    Implements ISheet
    Public Property Guid As String Implements ISheet.Guid, ICommonSheet.Guid
    Friend Sub RefreshGuid()
        ' Replaces the identifier with a newly generated value, discarding the previous one.
        Guid = ExtensionesDeString.CreateGuid(8)
    End Sub

    Private _PropagationMode As PropagationMode
    Public Property PropagationMode As PropagationMode Implements ISheet.PropagationMode
        Get
            ' An unassigned field reads as zero, so a sheet whose mode was never set, or was set
            ' to 0, reports LeftToRight.
            If _PropagationMode = 0 Then Return PropagationMode.LeftToRight
            Return _PropagationMode
        End Get
        Set(value As PropagationMode)
            _PropagationMode = value
        End Set
    End Property

    Public Property Image As IImageBytes Implements ISheet.Image

    Private _Layout As Layout
    Public Property Layout As Layout Implements ISheet.Layout
        Get
            Return _Layout
        End Get
        Set(value As Layout)
            _Layout = value
            UpdatePanelsFromLayout()
        End Set
    End Property

    Public Event NameChanged()
    Private _Name As String

    Public Property Name As String Implements ISheet.Name, ICommonSheet.Name
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
            RaiseEvent NameChanged()
        End Set
    End Property
    Public Event IsVisibleChanged()

    Private Property IsVisible As Boolean Implements ISheet.IsVisible

    ''' <summary>
    ''' Acts as write-only because the getter always returns Nothing.
    ''' </summary>
    Public Property Predicates As ISydadexConsulta
        Get
            Return Nothing
        End Get
        Set(value As ISydadexConsulta)
            ' Assigning Nothing leaves the current Predicados unchanged. Dashboard comes through
            ' Report, so it is Nothing when no report is attached yet.
            If value IsNot Nothing Then Predicados = New MultiPredicate(value) With {.ParameterDependent = Dashboard}
        End Set
    End Property

    Private Property SheetPredicates As IEnumerable(Of IQueryPredicateBase) Implements ISheet.SheetPredicates
        Get
            Return Nothing
        End Get
        Set(value As IEnumerable(Of IQueryPredicateBase))
            ' Unlike Predicates, this setter has no Nothing check and always replaces Predicados.
            Predicados = New MultiPredicate(value) With {.ParameterDependent = Dashboard}
        End Set
    End Property
    Public Sub New(r As Report)
        Me.New
        Report = r
    End Sub
#Region "Paneles"
    Friend Predicados As MultiPredicate
    Private Initialized As Boolean
    <NoSerialize> Public Property Paneles As List(Of DataPanel)
#End Region
    Public ReadOnly Property Dashboard As Dashboard
        Get
            Return Report?.Dashboard
        End Get
    End Property

    <NoSerialize> Public Property Report As Report Implements ISheet.Report

    ''' <summary>
    ''' The setter discards its value, so the report can only be set through Report or Initialize.
    ''' </summary>
    Private Property ICommonSheet_Report As ICommonReport Implements ICommonSheet.Report
        Get
            Return Report
        End Get
        Set(value As ICommonReport)
        End Set
    End Property

    ''' <summary>
    ''' Exposes the same list as Paneles; the setter discards its value.
    ''' </summary>
    Private Property ICommonSheet_Panels As IEnumerable(Of ICommonPanel) Implements ICommonSheet.Panels
        Get
            Return Paneles
        End Get
        Set(value As IEnumerable(Of ICommonPanel))
        End Set
    End Property

    Public Function NuevoPanel() As DataPanel
        Dim p As New DataPanel(Me)
        Paneles.Add(p)
        Return p
    End Function

    Public Function NuevoPanel(sql As String) As DataPanel
        Dim p As DataPanel = NuevoPanel()
        ' Requires Report and its Dashboard to be set, because the query is built on the
        ' dashboard's catalog.
        p.Consulta = New SydadexQuery(Dashboard.Catalogo, sql)
        Return p
    End Function

    Public Function Copiar() As Sheet
        Return Report.CopySheet(Me)
    End Function

    Friend Sub Initialize(catalog As ICommonCatalog, newReport As IReport)
        ' This guard makes Initialize one-shot; a second call throws and names the sheet.
        If Initialized Then Throw New SydadexException(String.Format(Literals.TheSheetParameterHasAlreadyBeenInitialized, Name))
        ' CType throws InvalidCastException if the IReport passed in is not a Report.
        Me.Report = CType(newReport, Report)
        ' Panels are taken from Layout; once the Layout setter has run, these are the same objects
        ' held in Paneles.
        For Each p As DataPanel In Layout.DataPanels
            p.Initialize(Me, catalog)
        Next
        Initialized = True
    End Sub

    Friend Sub UpdateCatalogOnChildren()
        Predicados.Catalog = Report?.Catalog
        Paneles.ForEach(Sub(p) p.UpdateCatalog())
    End Sub

    ''' <summary>
    ''' Filled by Eliminar with a snapshot taken before the sheet leaves its report.
    ''' </summary>
    Friend PredicatesThatAffectsMe As IEnumerable(Of PredicateBase)
    Public Sub ClearSelection()
        Dim limpiado As Boolean = False
        For Each p As DataPanel In Paneles
            limpiado = limpiado OrElse p.TieneSeleccion
            p.ClearSelection()
        Next
        ' The report executes its pending panels once, after every panel has been cleared, rather
        ' than once per panel.
        Report.ExecutePendingPanels()
    End Sub

    Public Sub UpdatePanelsFromLayout()
        Paneles.Clear()
        For Each p As DataPanel In Layout.DataPanels().ToList
            Paneles.Add(p)
        Next
        ' The null-conditional allows Layout to be assigned before the sheet has a Report.
        Report?.ExecutePendingPanels()
    End Sub

    Public Sub Eliminar()
        ' Deleting a sheet that is not in its report does nothing.
        If Not Report.Sheets.Contains(Me) Then Exit Sub
        ' ToList materializes the predicates while the sheet is still in the report, before Remove
        ' runs.
        PredicatesThatAffectsMe = Report.PredicatesThatAffects(Me).ToList
        Report.Sheets.Remove(Me)
    End Sub

End Class
