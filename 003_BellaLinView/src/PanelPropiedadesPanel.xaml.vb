' Edits the properties of one DataPanel: name, query, table and data-input options, and fonts. The
' constructor clones the fonts, keeps the query's IsSelectAll flag, builds the view model and
' fills the data-input column tree. GuardarCambios writes the flag back onto Consulta and the
' fonts onto the panel, then runs the base save. AgregarTexto lets other parts of the panel insert
' text into whichever SQL editor tab is open.
Imports System.ComponentModel
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports Sydadex.Sql
Imports DorsaVel
Imports DorsaVel.Controls
Imports DorsaVel.Paneles
Imports DorsaVel.Options

Public Class PanelPropiedadesPanel
    Inherits PanelBase

    <PanelBase.EvitarModificado>
    Public Property VistaSeleccionada As VistasPropiedadesPanel

    ''' <summary>The view the panel shows now; the selection-required option is for charts.</summary>
    <PanelBase.EvitarModificado>
    Public Property ActualView As FrameworkElement

#Region "Propiedades"

    <ModelProperty>
    Property Dashboard As Dashboard

    <ModelProperty>
    Public Property Nombre As String

    <ModelProperty>
    Public Property IsSelectionRequired As Boolean

    <ModelProperty>
    Public Property BloquearConsulta As Boolean

    <ModelProperty>
    Public Property PermitirMoverColumnas As Boolean

    <ModelProperty>
    Public Property TablaPermitirOrdenar As Boolean

    <ModelProperty>
    Public Property TablaPermitirFiltrarResultado As Boolean

    <ModelProperty>
    Public Property AllowPropagateFilters As Boolean

    <ModelProperty>
    Public Property DataInputAdmiteEliminar As Boolean

    <ModelProperty>
    Public Property DataInputAdmiteInsertar As Boolean

    <ModelProperty>
    Public Property DataInputAccionDeNegocioParaRows As String

    <ModelProperty>
    Public Property DataInputAccionDeNegocioAlPrincipio As String

    <ModelProperty>
    Public Property DataInputAccionDeNegocioAlFinal As String

    <ModelProperty>
    Public Property Consulta As SydadexQuery

    ''' <summary>
    ''' Snapshot of the query's IsSelectAll, taken in the constructor and written back onto Consulta
    ''' in GuardarCambios.
    ''' </summary>
    Public Property ConsultaIsSelectAll As Boolean

    ''' <summary>
    ''' Has no ModelProperty mark, so GuardarCambios copies it back to the panel by hand.
    ''' </summary>
    Public Property FontProperties As FontProperties

    Public Property VerLogDataInputCommand As Comando = New Comando(AddressOf VerLogDataInput)

#End Region

#Region "Declarations"

    ''' <summary>
    ''' The panel being edited; it receives the font properties on save and supplies the data-input
    ''' log.
    ''' </summary>
    Private ReadOnly _panel As DataPanel
#End Region

    Sub New(panel As DataPanel)
        MyBase.New(Common.Language.Literals.PanelProperties)
        InitializeComponent()

        _panel = panel
        ' Same pattern as the dashboard editor: a fresh object when the panel has none, otherwise
        ' a clone, so cancelling leaves the panel's fonts untouched.
        If panel.FontProperties Is Nothing Then
            FontProperties = New Common.FontProperties
        Else
            'Clonamos los Fontproperties
            FontProperties = CType(panel.FontProperties.SydadexClone, FontProperties)
        End If


        ' Read straight from the panel's query before the view model is set up.
        ConsultaIsSelectAll = _panel.Consulta.IsSelectAll

        EstablecerViewModel(panel, False)
        ' The query's columns, whose value a business action takes with a double-click.
        columnasDataInput.NodoPadre = New NodosDataInput(_panel.Consulta, Me)
        ' The width starts at 550 and the height at the minimum.
        StartSize = New Size(550, MinHeight)
        Modificado = True

    End Sub

    Public Overrides Function GuardarCambios() As Boolean

        'Restauramos el IsSelectAll
        Consulta.IsSelectAll = ConsultaIsSelectAll

        'Font properties
        If FontProperties.IsEmpty Then
            ' Empty font settings clear the panel's fonts rather than storing a blank object.
            _panel.FontProperties = Nothing
        Else
            _panel.FontProperties = FontProperties
        End If

        ' Runs after the IsSelectAll flag and the fonts have been written.
        Return MyBase.GuardarCambios()
    End Function

#Region "Metodos privados"

    Public Sub AgregarTexto(text As String)
        ' This only writes when the selected tab holds an SQL editor, and it appends the text to
        ' the editor's existing text. In any other tab the text is ignored.
        Dim c As EditorSydadexSQL = TryCast(tabAcciones.SelectedItemContent, EditorSydadexSQL)
        If c IsNot Nothing Then
            c.Text &= text
        End If
    End Sub

    Private Sub VerLogDataInput()
        ' Shows the panel's data-input log as plain text in a separate window, under the DataInput
        ' title.
        DorsaVel.Paneles.PanelTexto.Show(Common.Language.Literals.DataInput, _panel.LogDataInput.ToString())
    End Sub

#End Region
End Class
