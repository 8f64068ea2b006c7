' Edits one OrdenacionConsulta: which query column it sorts on and whether the sort is ascending
' or descending. The constructor loads the current column through ObjetoConsultaSeleccionado, and
' the Load handler sets the radio buttons from the current direction. The column button opens a
' Seleccionador over the columns of the owning Consulta. Aceptar is the only place that writes
' back to OrdenacionConsulta, which is why Cancelar has nothing to undo.
Imports Sydadex.BI.Consultas
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Core

Namespace Consultas
<Comun.attBingoForm(BI.Core.TiposBase.OrdenacionConsulta, "Ordenación consulta", "Establezca el tipo de ordenación que se aplicará sobre esta columna.", System.Windows.Forms.FormBorderStyle.Fixed3D)> _
    Friend Class FrmOrdenacionConsulta
    Implements Comun.IBingoForm


    '-----------------------------------------------------------------------------------------------------
    'Variables de trabajo 
    '-----------------------------------------------------------------------------------------------------
    Dim OrdenacionConsulta As OrdenacionConsulta
    Private _ElementoSeleccionado As ObjetoConsulta

    '-----------------------------------------------------------------------------------------------------
    'Constructor
    '-----------------------------------------------------------------------------------------------------

    Public Sub New(ByVal miOrdenacionConsulta As OrdenacionConsulta)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        OrdenacionConsulta = miOrdenacionConsulta
        ' Assigning through the property rather than the field also fills txtElementoSeleccionado,
        ' so it must come after InitializeComponent. The passed object must not be Nothing.
        ObjetoConsultaSeleccionado = OrdenacionConsulta.ObjetoConsulta
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    '-----------------------------------------------------------------------------------------------------
    'Métodos de la interfaz
    '-----------------------------------------------------------------------------------------------------

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        ' Returning False leaves OrdenacionConsulta untouched, because validation runs before any
        ' write-back.
        If ObjetoConsultaSeleccionado Is Nothing Then
            Box.MensajeExclamativo("Debe seleccionar un elemento a ordenar")
            Return False
        End If

        ' The column and the direction are written together, and only once validation has passed.
        OrdenacionConsulta.ObjetoConsulta = ObjetoConsultaSeleccionado
        ' Any state other than Ascendente checked is stored as Descendente.
        If RadioASC.Checked Then
            OrdenacionConsulta.TipoOrdenacion = TiposOrdenacion.Ascendente
        Else
            OrdenacionConsulta.TipoOrdenacion = TiposOrdenacion.Descendente
        End If

        Return True
    End Function

    ''' <summary>
    ''' The setter keeps the backing field and the text box in step. Nothing clears the text instead
    ''' of reading Nombre.
    ''' </summary>
    Public Property ObjetoConsultaSeleccionado() As ObjetoConsulta
        Get
            Return _ElementoSeleccionado
        End Get
        Set(ByVal value As ObjetoConsulta)
            _ElementoSeleccionado = value
            If value Is Nothing Then
                txtElementoSeleccionado.Text = ""
            Else
                txtElementoSeleccionado.Text = value.Nombre
            End If
        End Set

    End Property


    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any value other than Ascendente is shown as Descendente.
        If OrdenacionConsulta.TipoOrdenacion = TiposOrdenacion.Ascendente Then
            RadioASC.Checked = True
        Else
            RadioDESC.Checked = True
        End If
    End Sub

    Public Sub Cancelar() Implements IBingoForm.Cancelar
        'no pasa nada, en principio esta pantalla de edicion no realiza cambios hasta que no pulsa ok
    End Sub

    Private Sub btnObjeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObjeto.Click
        ' The candidate columns come from the Consulta that owns the collection this ordering
        ' belongs to.
        Dim Consulta As Consulta = OrdenacionConsulta.OrdenacionesConsulta.Consulta
        Dim seleccionador As New Seleccionador(BI.Core.TiposBase.SeleccionCampoConsulta)


        seleccionador.FijarTitulos("Columnas", "Seleccione una columna de esta consulta")
        seleccionador.AdmitirCarpetas = False
        ' Both flags are False so the picker is asked to refuse folders and an empty choice.
        seleccionador.AdmitirNulo = False
        ' The current column is passed in as the starting choice. The property is replaced only
        ' when Seleccionar returns True, so dismissing the picker keeps the previous column.
        If seleccionador.Seleccionar(Consulta.ObjetosConsulta, ObjetoConsultaSeleccionado) Then ObjetoConsultaSeleccionado = seleccionador.ElementoSeleccionado

    End Sub


End Class
End Namespace
