Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Consultas
    ''' <summary>One sort key of a query: a column of the query (ID_OBJETO_CONSULTA), ascending or descending.</summary>
    <AttMetaClase(TiposBase.OrdenacionConsulta, TiposBase.OrdenacionesConsulta)>
    Public NotInheritable Class OrdenacionConsulta
        Inherits ClaseBase

        Public Sub New(ByVal padre As OrdenacionesConsulta, ByVal dr As DataRow)
            ' All state lives in the row held by the base class.
            MyBase.New(padre, dr)
        End Sub

        Friend Function OrdenacionRow() As dsBingo.BI_ORDENACIONES_CONSULTARow
            ' Typed view of that row; the CType throws if it is of another table.
            Return CType(DataRow(), dsBingo.BI_ORDENACIONES_CONSULTARow)
        End Function

        Public Function OrdenacionesConsulta() As OrdenacionesConsulta
            Return Padre()
        End Function

        Public Function Consulta() As Consulta
            Return OrdenacionesConsulta.Consulta
        End Function

        Public Property ObjetoConsulta As ObjetoConsulta
            Get
                If OrdenacionRow.IsNull("ID_OBJETO_CONSULTA") Then Return Nothing
                Dim id = OrdenacionRow.ID_OBJETO_CONSULTA
                ' The column is looked up by id among the query's own columns each time; a deleted
                ' column yields Nothing, which Nombre shows as "#".
                Return Consulta.ObjetosConsulta.FirstOrDefault(Function(o) o.Id = id)
            End Get
            Set(value As ObjetoConsulta)
                If value Is Nothing Then OrdenacionRow.SetID_OBJETO_CONSULTANull() Else OrdenacionRow.ID_OBJETO_CONSULTA = value.Id
                ' Nombre is derived from the column, so listeners are told it may have changed.
                NombreCambiado_Click()
            End Set
        End Property

        Public Property TipoOrdenacion As TiposOrdenacion
            Get
                Dim t As TiposOrdenacion
                ' Null or unparsable text reads as Ascendente, the value NuevaOrdenacion stores.
                Return If(Not OrdenacionRow.IsNull("TIPO_ORDENACION") AndAlso [Enum].TryParse(OrdenacionRow.TIPO_ORDENACION, t), t, TiposOrdenacion.Ascendente)
            End Get
            Set(value As TiposOrdenacion)
                OrdenacionRow.TIPO_ORDENACION = value.ToString
            End Set
        End Property

        ''' <summary>In a pivoted grid, the copy of the column (from 1) that the rows are sorted by; 0 for the column itself.</summary>
        Public Property NumColumnaPivot As Integer

        ''' <summary>
        ''' Nombre is always the column's name; anything assigned to it is discarded.
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                Return If(ObjetoConsulta Is Nothing, "#", ObjetoConsulta.Nombre)
            End Get
            Set(value As String)
            End Set
        End Property

        ''' <summary>The sort key in Sydadex SQL ("[Object] DESC"); empty without a column or with Ninguno.</summary>
        Public Function Bisql() As String
            ' A key whose column has no expression gives empty text rather than a lone " ASC".
            If ObjetoConsulta Is Nothing OrElse TipoOrdenacion = TiposOrdenacion.Ninguno OrElse String.IsNullOrEmpty(ObjetoConsulta.Biql) Then Return String.Empty
            ' Any value but Descendente produces ASC, e.g. "[Ventas] DESC" against "[Ventas] ASC".
            Return ObjetoConsulta.Biql & If(TipoOrdenacion = TiposOrdenacion.Descendente, " DESC", " ASC")
        End Function
    End Class
End Namespace
