Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>
    ''' A column of a query: a catalog object (ID_OBJETO) or a formula, with its alias in the result, its
    ''' hierarchy levels, conditional formats and filters.
    ''' </summary>
    <AttMetaClase(TiposBase.ObjetoConsulta, TiposBase.ObjetosConsulta)>
    Public NotInheritable Class ObjetoConsulta
        Inherits ClaseBase

        Public ReadOnly Property JerarquiasConsulta As JerarquiasConsulta
        Public ReadOnly Property FormatosCondicionales As FormatosCondicionales
        Public ReadOnly Property FiltrosConsultas As FiltrosConsultas

        Public Sub New(ByVal padre As ObjetosConsulta, ByVal dr As DataRow)
            MyBase.New(padre, dr)
            _JerarquiasConsulta = New JerarquiasConsulta(Me)
            _FormatosCondicionales = New FormatosCondicionales(Me)
            _FiltrosConsultas = New FiltrosConsultas(Me)
        End Sub

        Friend Function ObjetoConsultaRow() As dsBingo.BI_OBJETOS_CONSULTARow
            Return CType(DataRow(), dsBingo.BI_OBJETOS_CONSULTARow)
        End Function

        Public Function ObjetosConsulta() As ObjetosConsulta
            Return Padre()
        End Function

        Public Function Consulta() As Consulta
            Return ObjetosConsulta.Consulta
        End Function

        Public Function Catalogo() As Catalogos.Catalogo
            Return Consulta.Catalogo
        End Function

        Public Property Objeto As Catalogos.Objeto
            Get
                If ObjetoConsultaRow.IsID_OBJETONull OrElse Catalogo() Is Nothing Then Return Nothing
                Return BuscarPrimo(Catalogo, ObjetoConsultaRow.ID_OBJETO, Repo.Ds.BI_OBJETOS)
            End Get
            Set(value As Catalogos.Objeto)
                If value Is Nothing Then ObjetoConsultaRow.SetID_OBJETONull() Else ObjetoConsultaRow.ID_OBJETO = value.Id
                NombreCambiado_Click()
            End Set
        End Property

        Public Overrides Property Nombre As String
            Get
                If AutoNombre() AndAlso Objeto IsNot Nothing Then Return Objeto.Nombre
                Return MyBase.Nombre
            End Get
            Set(value As String)
                MyBase.Nombre = value
            End Set
        End Property

        Private Function AutoNombre() As Boolean
            Return ObjetoConsultaRow.IsNull("AUTONOMBRE") OrElse ObjetoConsultaRow.AUTONOMBRE
        End Function

        Public Function EsFormula() As Boolean
            Return Not ObjetoConsultaRow.IsNull("ES_FORMULA") AndAlso ObjetoConsultaRow.ES_FORMULA
        End Function

        ''' <summary>The column's kind: its object's, an indicator for a formula, Ninguno for neither.</summary>
        Public Function TipoObjeto() As Catalogos.TiposObjetos
            If Objeto IsNot Nothing Then Return Objeto.TipoObjeto
            Return If(EsFormula(), Catalogos.TiposObjetos.ObjetoIndicador, Catalogos.TiposObjetos.Ninguno)
        End Function

        Public Function EsDimension() As Boolean
            Return TipoObjeto() = Catalogos.TiposObjetos.ObjetoDimension
        End Function

        Public Function EsIndicador() As Boolean
            Return TipoObjeto() = Catalogos.TiposObjetos.ObjetoIndicador
        End Function

        Public Function TipoDato() As Catalogos.TiposDatoBNG
            Return If(Objeto Is Nothing, Catalogos.TiposDatoBNG.Numero, Objeto.TipoDato)
        End Function

        Public Property Pivotar As Boolean
            Get
                Return Not ObjetoConsultaRow.IsNull("PIVOTAR") AndAlso ObjetoConsultaRow.PIVOTAR
            End Get
            Set(value As Boolean)
                ObjetoConsultaRow.PIVOTAR = value
            End Set
        End Property

        ''' <summary>Filter the panel by this column: its own setting, else its object's.</summary>
        Public Function FiltrarObjetoEfectivo() As Boolean
            If Not ObjetoConsultaRow.IsNull("FILTRAR_OBJETO") Then Return ObjetoConsultaRow.FILTRAR_OBJETO
            Return Objeto IsNot Nothing AndAlso Objeto.FiltrarObjeto
        End Function

        Public Function FiltrosConParametros() As IEnumerable(Of FiltroConsulta)
            Return FiltrosConsultas.FiltrosConParametros
        End Function

        ''' <summary>The column's expression in the query's Sydadex SQL.</summary>
        Public Function Biql() As String
            If EsFormula() Then Return Consulta.BisqlFormula(If(ObjetoConsultaRow.IsNull("FORMULA"), "", ObjetoConsultaRow.FORMULA))
            Return Objeto?.IdentificadorEncorchetado
        End Function

        ''' <summary>The column's name in the result, e.g. "bi_oc1234"; a pivoted copy n gets "_n" added.</summary>
        Public Function CampoAlias() As String
            Return "bi_oc" & Id()
        End Function

        Public Function CampoAlias(ByVal n As Integer) As String
            Return CampoAlias() & "_" & n
        End Function

        Public Function ObjetoOrdenacion() As Catalogos.Objeto
            Return Objeto?.ObjetoOrdenacion
        End Function

        Public Function CampoAliasOrdenacion() As String
            Return If(ObjetoOrdenacion() Is Nothing, CampoAlias(), "bi_orderby_oc" & Id())
        End Function

        ''' <summary>In a cube, the object of the cube's catalog that this column of its query fills: the one named by its alias.</summary>
        Public Function ObjetoCubo() As Catalogos.Objeto
            Return Objeto
        End Function
    End Class
End Namespace
