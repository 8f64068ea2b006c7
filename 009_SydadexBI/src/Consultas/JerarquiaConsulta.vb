' Represents one level of a query hierarchy as a wrapper over a BI_JERARQUIAS_CONSULTA row, linked
' to a catalog object that counts only when it is a dimension. The level's Posicion drives the
' column aliases used for its value and for its sort order.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core

Namespace Consultas
    <AttMetaClase(TiposBase.JerarquiaConsulta, TiposBase.JerarquiasConsulta)> Public NotInheritable Class JerarquiaConsulta
        Inherits ClaseBase

        Public Function JerarquiasConsulta() As JerarquiasConsulta
            Return Padre()
        End Function
        Public Function ObjetoConsulta() As ObjetoConsulta
            Return Me.JerarquiasConsulta.ObjetoConsulta
        End Function
        Public Overloads Function Consulta() As Consulta
            Return Me.JerarquiasConsulta.ObjetoConsulta.Consulta
        End Function
        Public Function Panel() As Panel
            Return Me.JerarquiasConsulta.ObjetoConsulta.Consulta.Panel
        End Function
        Public Function Informe() As Informe
            Return Me.JerarquiasConsulta.ObjetoConsulta.Consulta.Panel.Informe
        End Function
        Public Function Aplicacion() As Aplicacion
            Return Me.JerarquiasConsulta.ObjetoConsulta.Consulta.Panel.Informe.Aplicacion
        End Function

        ''' <summary>
        ''' Looks the stored ID_OBJETO up in the collection's catalog; a null id reads as Nothing
        ''' and assigning Nothing writes the null back.
        ''' </summary>
        Private Property MiObjeto() As Catalogos.Objeto
            Get
                If Not JerarquiaConsultaRow.IsID_OBJETONull Then
                    Return BuscarPrimo(Me.JerarquiasConsulta.Catalogo, JerarquiaConsultaRow.ID_OBJETO, Repo.Ds.BI_OBJETOS)
                Else : Return Nothing
                End If
            End Get
            Set(ByVal value As Catalogos.Objeto)
                If value Is Nothing Then
                    JerarquiaConsultaRow.SetID_OBJETONull()
                Else
                    JerarquiaConsultaRow.ID_OBJETO = value.Id
                End If
            End Set
        End Property

        Friend Function JerarquiaConsultaRow() As SydadexService.dsBingo.BI_JERARQUIAS_CONSULTARow
            Return DataRow()
        End Function

        Public Sub New(ByVal padre As JerarquiasConsulta, ByVal dr As System.Data.DataRow)
            MyBase.New(padre, dr)
        End Sub


        ''' <summary>
        ''' Alias from the level position, e.g. Posicion 2 gives "bi_nivel2"; Trim turns the value
        ''' into text.
        ''' </summary>
        Public Function CampoAlias() As String
            Return "bi_nivel" & Trim(Posicion)
        End Function

        Public Function ObjetoOrdenacion() As Catalogos.Objeto
            ' Falls back to the level's own dimension when it has no separate sort object. This
            ' returns Nothing when Objeto is not set.
            Dim o As Catalogos.Objeto = Objeto
            If o Is Nothing Then Return Nothing
            Return If(o.ObjetoOrdenacion, o)
        End Function

        ''' <summary>
        ''' Sort column alias built the same way, e.g. Posicion 2 gives "bi_orderby_nivel2".
        ''' </summary>
        Public Function CampoAliasOrdenacion() As String
            Return "bi_orderby_nivel" & Trim(Posicion)
        End Function
        ''' <summary>
        ''' Uses a separate sort alias only for a dimension with AutoOrderBy off; otherwise sorting
        ''' uses the level's own column.
        ''' </summary>
        Public Function CampoAliasOrdenacionOLD() As String
            If Objeto IsNot Nothing AndAlso Objeto.AutoOrderBy = False Then
                Return "bi_orderby_nivel" & Trim(Posicion)
            Else
                Return CampoAlias()
            End If
        End Function

        ''' <summary>
        ''' A linked object that is not a dimension reads as Nothing, so the other members treat the
        ''' level as unlinked.
        ''' </summary>
        Public Property Objeto() As Catalogos.Objeto
            Get
                Dim o As Catalogos.Objeto = MiObjeto
                If o IsNot Nothing AndAlso o.TipoObjeto = Catalogos.TiposObjetos.ObjetoDimension Then
                    Return o
                Else
                    Return Nothing
                End If
            End Get
            Set(ByVal value As Catalogos.Objeto)
                MiObjeto = value
            End Set
        End Property

        ''' <summary>
        ''' The name always follows the linked dimension, or "#" when there is none; assigned names
        ''' are ignored.
        ''' </summary>
        Public Overrides Property Nombre() As String
            Get
                If Me.Objeto Is Nothing Then
                    Return "#"
                Else
                    Return Me.Objeto.Nombre
                End If
            End Get
            Set(ByVal value As String)

            End Set
        End Property

        ''' <summary>
        ''' Shows the dimension's icon, or the level's own icon when no dimension is linked.
        ''' </summary>
        Public Overrides Function IconoElemento() As System.Drawing.Bitmap
            If Objeto Is Nothing Then Return Ico16 Else Return Objeto.Ico16
        End Function
    End Class
End Namespace
