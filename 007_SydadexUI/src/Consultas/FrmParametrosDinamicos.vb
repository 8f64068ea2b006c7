' Collects values for a query's dynamic filters. There is one row per distinct parameter name, and
' one shared filter editor sits beside the rows. Selecting a row saves the editor's text into the
' row selected before it, then loads the new row's filter into the editor. Aceptar writes each
' row's text and active flag back to every filter that carries that parameter name.
Imports Sydadex.BI.Consultas
Namespace Consultas
<Comun.attBingoForm(Sydadex.BI.Core.TiposBase.Parametro_dinamico, "Parámetros dinámicos", "Seleccione cada uno de los filtros dinámicos")> _
Friend Class FrmParametrosDinamicos
    Inherits UserControl
    Implements Comun.IBingoForm


    Dim ucFiltro As New ucFiltro

    Sub New(ByVal lista As IEnumerable(Of FiltroConsulta))

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' The list must also hold at least one filter, because the first row is selected below by
        ' index.
        If lista Is Nothing Then
            Throw New ArgumentNullException("lista")
        End If


        '' Agregar cualquier inicialización después de la llamada a InitializeComponent().
        ListaFiltros.AddRange(lista)
        For Each f As FiltroConsulta In lista
            ' Filters that share a parameter name share one row, built from the first of them.
            If Not Dic.ContainsKey(f.NombreParametro) Then
                Dim uc As New ucParametroDinamico(f)
                Dic.Add(f.NombreParametro, uc)
                ListaParametros.Add(f.NombreParametro)
                AddHandler uc.ParametroSeleccionado, AddressOf EventoParametroSeleccionado
            End If
        Next
        'ordenamos y le damos la vuelta.
        ListaParametros.Sort()
        ' Sorting and then reversing adds the rows in descending order; WinForms docks the last
        ' control added to the top edge first, so the rows read ascending from the top.
        ListaParametros.Reverse()
        For Each p As String In ListaParametros
            Dim uc As ucParametroDinamico = Dic(p)
            Me.SplitContainer1.Panel1.Controls.Add(uc)
            uc.Dock = DockStyle.Top
        Next
        ucFiltro.Dock = DockStyle.Fill
        Me.SplitContainer1.Panel2.Controls.Add(ucFiltro)


        ' After the reverse, the last name is the alphabetically first one, so the top row starts
        ' selected and the editor loads its filter.
        Me.ParametroSeleccionado = Dic(ListaParametros.Item(ListaParametros.Count - 1))

        ' The splitter is sized to fit every row plus 10 pixels, using the selected row's height
        ' for all of them; for example, 3 rows of 30 give 100.
        Me.SplitContainer1.SplitterDistance = (ParametroSeleccionado.Height * Dic.Keys.Count) + 10
    End Sub

    Dim Dic As New Dictionary(Of String, ucParametroDinamico)
    Dim ListaFiltros As New List(Of FiltroConsulta)
    Dim ListaParametros As New List(Of String)

    Sub EventoParametroSeleccionado(sender As Object, e As EventArgs)

        If sender IsNot Me.ParametroSeleccionado Then
            Me.ParametroSeleccionado = CType(sender, ucParametroDinamico)

        End If
    End Sub
    Dim _ParametroSeleccionado As ucParametroDinamico

    Friend Property ParametroSeleccionado As ucParametroDinamico
        Get
            Return _ParametroSeleccionado
        End Get
        Set(value As ucParametroDinamico)
            ' Saves the editor's contents into the outgoing row before switching; on the first
            ' assignment there is no previous row.
            If ParametroSeleccionado IsNot Nothing Then ParametroSeleccionado.TextoSeleccionado = Me.ucFiltro.ValoresSeleccionados
            _ParametroSeleccionado = value

            For Each par As ucParametroDinamico In Dic.Values
                ' Exactly one row, the new value, is flagged as selected.
                par.Selecionado = value Is par
            Next
            Me.ucFiltro.Cargar(ParametroSeleccionado.Filtro.TipoOperador, ParametroSeleccionado.Filtro.ObjetoFiltrado, ParametroSeleccionado.Filtro.MostrarLov)
            Me.ucFiltro.ValoresSeleccionados = ParametroSeleccionado.TextoSeleccionado

        End Set
    End Property

    Public Function Aceptar() As Boolean Implements Comun.IBingoForm.Aceptar
        Dim result As Boolean = True
        If ParametroSeleccionado IsNot Nothing Then
            ' Edits in the row still open are captured here, because only switching rows had saved
            ' them.
            ParametroSeleccionado.TextoSeleccionado = Me.ucFiltro.ValoresSeleccionados

        End If
        For Each f As FiltroConsulta In ListaFiltros
            ' Every filter with the same parameter name receives the same text and active flag.
            With Dic(f.NombreParametro)

                f.Texto = .TextoSeleccionado
                f.Activo = .Activo
            End With
        Next
        Return result

    End Function

    ''' <summary>
    ''' Nothing is written back, so the filters keep their previous text and active state.
    ''' </summary>
    Public Sub Cancelar() Implements Comun.IBingoForm.Cancelar

    End Sub
End Class
End Namespace
