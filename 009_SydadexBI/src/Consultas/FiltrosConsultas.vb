' Manages the filters attached to a query, a query object or an object. It creates and copies rows
' in the BI_FILTROS_CONSULTAS table and wraps them as FiltroConsulta nodes. Drag-and-drop, copying
' and the IFiltro methods all create filters through NuevoFiltroConsulta. That method adds the row
' to the child table and then links it either to this set's owner or to a parent filter. The
' owner's Catalogo is compared by reference to decide what may be dropped or adopted. The WHERE
' clause joins the top-level filters' clauses with AND.
Option Strict On
Option Explicit On
Imports Sydadex.BI.General
Imports Sydadex.BI.Core
Imports Sydadex.BI.Catalogos
Imports Sydadex.Framework.General
Imports Sydadex.BI.SydadexService.dsBingo
Imports Sydadex.BI.Aplicaciones

Namespace Consultas
	''' <summary>
	''' Representa las clases de filtros. El padre es la <see cref="Consulta"/>.
	''' Los hijos son los filtros
	''' </summary>
	<AttMetaClase(TiposBase.FiltrosConsultas, TiposBase.ObjetoConsulta)>
	Public NotInheritable Class FiltrosConsultas
        Inherits ClaseBase
		Implements IFiltro

		''' <summary>
		''' Names given to new grouping nodes: an AND group is named "Y", and any other union type
		''' is named "O".
		''' </summary>
		Public Const NombreFiltroAnd As String = "Y"
		Public Const NombreFiltroOr As String = "O"

#Region "Navegar"

		''' <summary>
		''' Obtiene el "<see cref="TiposBase"/>" del padre de esta clase
		''' </summary>
		Public Function TipoPadre() As TiposBase
			Return Padre().Tipo
		End Function

        ''' <summary>
        ''' Returns the parent cast to ObjetoConsulta only when its Tipo matches, otherwise Nothing.
        ''' ConsultaPadre and ObjetoPadre follow the same pattern, so at most one of the three
        ''' returns a value.
        ''' </summary>
        Public Function ObjetoConsultaPadre() As ObjetoConsulta
            If Padre.Tipo = TiposBase.ObjetoConsulta Then
                Return DirectCast(Padre, ObjetoConsulta)
            Else
                Return Nothing
            End If
        End Function

		Public Function ConsultaPadre() As Consulta
			If Padre.Tipo = TiposBase.Consulta Then
				Return DirectCast(Padre, Consulta)
			Else
				Return Nothing
			End If
		End Function

        Public Function ObjetoPadre() As Objeto
            If Padre.Tipo = TiposBase.Objeto Then
                Return DirectCast(Padre, Objeto)
            Else
                Return Nothing
            End If
        End Function

#End Region

#Region "Constructores"

        Public Sub New(padre As ClaseBase)
            MyBase.New(padre, Nothing)

            Nombre = "Filtros consultas"

            ' Binds the children to the BI_FILTROS_CONSULTAS table, so NewClaseHija turns each of
            ' its rows into a FiltroConsulta owned by this set.
            DefineHijos(Repo.Ds.BI_FILTROS_CONSULTAS)
        End Sub

#End Region

		''' <summary>
		''' Collects FiltroConsulta descendants at every depth, grouping nodes included.
		''' SubFiltrosConsultas returns only direct children.
		''' </summary>
		Public Function TodosLosFiltrosConsultas() As IEnumerable(Of FiltroConsulta)
			Dim lista = New List(Of FiltroConsulta)()
			For Each filtro As FiltroConsulta In DescendientesTipo(TiposBase.FiltroConsulta)
				lista.Add(filtro)
			Next
			Return lista
		End Function

		Public Function SubFiltrosConsultas() As IEnumerable(Of FiltroConsulta)
			Dim lista = New List(Of FiltroConsulta)()
			For Each subFiltro As FiltroConsulta In Hijos()
				If subFiltro.Tipo() = TiposBase.FiltroConsulta Then
					lista.Add(subFiltro)
				End If
			Next
			Return lista
		End Function

		Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
			Return New FiltroConsulta(Me, dr)
		End Function

        Public Function NombreCompleto() As String
            Dim sb = New Text.StringBuilder()
            For Each fc As FiltroConsulta In Hijos()
                sb.AppendLine(fc.NombreCompleto())
            Next
            Return Cadena.SinSaltoFinal(sb.ToString())
        End Function

        ''' <summary>
        ''' Resolves the catalog through the parent, trying Consulta, then ObjetoConsulta, then
        ''' Objeto. It returns Nothing if the parent is none of these. Drop and child checks compare
        ''' against this result by reference.
        ''' </summary>
        Public Function Catalogo() As Catalogo
            If ConsultaPadre() IsNot Nothing Then
                Return ConsultaPadre.Catalogo
            ElseIf ObjetoConsultaPadre() IsNot Nothing Then
                Return ObjetoConsultaPadre.Catalogo
            ElseIf ObjetoPadre() IsNot Nothing Then
                Return ObjetoPadre.Catalogo
            Else
                Return Nothing
            End If
        End Function

        Public Overrides ReadOnly Property AdmiteElDrop(h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")

                ' Folder objects keep the base decision; other objects are accepted only when
                ' their catalog is the same instance as this set's, and fields are not accepted.
                Dim admite = MyBase.AdmiteElDrop(h)
                If h.Tipo = TiposBase.Objeto Then
                    Dim o = DirectCast(h, Objeto)
                    If Not o.EsCarpeta Then
                        admite = o.Catalogo Is Catalogo
                    End If
                ElseIf h.Tipo = TiposBase.Campo Then
                    admite = False
                End If
                Return admite
            End Get
        End Property

        ''' <summary>
        ''' Follows the same rule as AdmiteElDrop: only a non-folder object from the same catalog
        ''' creates a filter, placed at top level under Me. Any other drop is ignored.
        ''' </summary>
        Public Overrides Sub ElementoDrop(o As ClaseBase)
            If o Is Nothing Then Throw New SydadexArgumentoNulo("o")
            If o.Tipo = TiposBase.Objeto Then
                Dim objeto = DirectCast(o, Objeto)
                If Not objeto.EsCarpeta AndAlso objeto.Catalogo Is Catalogo Then
                    CreaNuevoFiltroConsulta(objeto, Me)
                End If
            End If
        End Sub

        Public Function CreaNuevoFiltroConsulta(objeto As Objeto, filtroPadre As ClaseBase) As FiltroConsulta
            If objeto Is Nothing Then Throw New SydadexArgumentoNulo("objeto")

            Dim nuevoFiltro = NuevoFiltroConsulta(filtroPadre)
            ' A date object gets no list of values and starts with the Entre operator. Any other
            ' object keeps the En operator set by NuevoFiltroConsulta and shows the list.
            nuevoFiltro.MostrarLov = objeto.TipoDato <> TiposDatoBNG.Fecha
            If objeto.TipoDato = TiposDatoBNG.Fecha Then nuevoFiltro.TipoOperador = TiposOperador.Entre
            nuevoFiltro.FiltroConsultaRow.ID_OBJETO_FILTRADO = objeto.Id
            nuevoFiltro.Nombre = "[" & objeto.Nombre & "]"
            ' The properties dialog opens only for objects not flagged EsFiltro, because of
            ' short-circuit evaluation. If the dialog returns False, the new row is removed and
            ' Nothing is returned, so callers must expect Nothing.
            If Not objeto.EsFiltro AndAlso Not nuevoFiltro.UI.AbrirPropiedades Then
                nuevoFiltro.EliminaElemento()
                Return Nothing
            End If
            Return nuevoFiltro
        End Function

		Public Function NuevoFiltro() As FiltroConsulta Implements IFiltro.NuevoFiltro
			Return NuevoFiltroConsulta(Nothing, Me)
		End Function

		Public Function NuevaUnion(tipo As TiposUnionFiltros?) As FiltroConsulta Implements IFiltro.NuevaUnion
			Return NuevoFiltroConsulta(tipo, Me)
		End Function

		Public Function NuevoFiltroConsulta(filtroPadre As ClaseBase) As FiltroConsulta
			Return NuevoFiltroConsulta(Nothing, filtroPadre)
		End Function

		''' <summary>
		''' A null Tipo creates a leaf filter, and a value creates a grouping node. For example,
		''' TiposUnionFiltros.AND gives ES_CARPETA True, TIPO_UNION "AND" and NOMBRE "Y".
		''' </summary>
		Friend Function NuevoFiltroConsulta(Tipo As TiposUnionFiltros?, FiltroPadre As ClaseBase) As FiltroConsulta
			Dim datos = DirectCast(TablaHijosNewRow(), BI_FILTROS_CONSULTASRow)

			' The id comes from Repo.NuevoId. AUTONOMBRE and ARRASTRAR_FILTRO start True for both
			' kinds of node.
			datos.ID_FILTRO_CONSULTA = Repo.NuevoId()
			datos.NOMBRE = ""
			datos.AUTONOMBRE = True
			datos.ARRASTRAR_FILTRO = True

			If Not Tipo.HasValue Then
				datos.ES_CARPETA = False
				datos.TIPO_UNION = ""
				datos.NOMBRE = "Filtro no definido"
				datos.TIPO_OPERADOR = TiposOperador.En.ToString
				datos.OPERANDO_CHAR = ""
			Else
				datos.ES_CARPETA = True
				datos.TIPO_UNION = Tipo.ToString
				If Tipo = TiposUnionFiltros.AND Then
					datos.NOMBRE = NombreFiltroAnd
				Else
					datos.NOMBRE = NombreFiltroOr
				End If
			End If
			'-- Relación
			Me.TablaHijosRows().Add(datos)

			' For a top-level filter, the parent-filter id is cleared. The row is then linked to
			' the owner through one of ID_CONSULTA, ID_OBJETO_CONSULTA or ID_OBJETO, chosen by the
			' parent's type.
			If FiltroPadre.Tipo = TiposBase.FiltrosConsultas Then
				datos.SetID_FILTRO_CONSULTA_PADRENull()

                If ConsultaPadre() IsNot Nothing Then
                    datos.ID_CONSULTA = Padre.Id
                ElseIf ObjetoConsultaPadre() IsNot Nothing Then
                    datos.ID_OBJETO_CONSULTA = Padre.Id
                ElseIf ObjetoPadre() IsNot Nothing Then
                    datos.ID_OBJETO = Padre.Id
                End If

                Return New FiltroConsulta(Me, datos)
			ElseIf FiltroPadre.Tipo = TiposBase.FiltroConsulta Then
				Dim padreFiltro = DirectCast(FiltroPadre, FiltroConsulta)
				datos.ID_FILTRO_CONSULTA_PADRE = FiltroPadre.Id
                datos.SetID_CONSULTANull()
                datos.SetID_OBJETO_CONSULTANull()
                Return New FiltroConsulta(padreFiltro, datos)
			End If
			Return Nothing
		End Function

		Public Function CopiaFiltroConsulta(f0 As FiltroConsulta) As FiltroConsulta
			Return CopiaFiltroConsulta(f0, Me)
		End Function

		''' <summary>
		''' Copies recursively into this set's table, whichever set f0 belongs to. A grouping node
		''' is recreated with the same union type, and each direct sub-filter is copied beneath the
		''' new node. A leaf copies its object, operator, text and exploration filter. Autonombre is
		''' copied last for both kinds.
		''' </summary>
		Public Function CopiaFiltroConsulta(f0 As FiltroConsulta, padre As ClaseBase) As FiltroConsulta
			If f0 Is Nothing Then Throw New SydadexArgumentoNulo("f0")
            If padre Is Nothing Then Throw New SydadexArgumentoNulo("padre")

			Dim copia As FiltroConsulta
			If f0.EsCarpeta Then
				copia = NuevoFiltroConsulta(f0.TipoUnion, padre)

				For Each f As FiltroConsulta In f0.SubFiltrosConsultas()
					CopiaFiltroConsulta(f, copia)
				Next
			Else
				' The leaf starts with the default leaf values from NuevoFiltroConsulta, which the
				' following lines overwrite.
				copia = NuevoFiltroConsulta(padre)
				copia.ObjetoFiltrado = f0.ObjetoFiltrado
				copia.TipoOperador = f0.TipoOperador

				copia.Texto = f0.Texto
                copia.FiltroExploracion = f0.FiltroExploracion
			End If
			copia.Autonombre = f0.Autonombre
			Return copia
		End Function

        ''' <summary>
        ''' Only filters whose own set resolves to the same Catalogo instance are accepted as
        ''' children. Every other type is rejected.
        ''' </summary>
        Public Overrides ReadOnly Property AdmiteElHijo(h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New SydadexArgumentoNulo("h")
                If h.Tipo = TiposBase.FiltroConsulta Then
                    Dim fc = DirectCast(h, FiltroConsulta)
                    Return fc.FiltrosConsultas.Catalogo Is Catalogo
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Only the direct children's clauses are combined here. Nested filters contribute through
        ''' their own ClausulaWhere.
        ''' </summary>
        Public Function ClausulaWhere() As String
            Dim l = New List(Of String)()
            For Each f As FiltroConsulta In SubFiltrosConsultas()
                l.Add(f.ClausulaWhere())
            Next
            Return Cadena.ConcatenarLineasAND(l)
        End Function

		''' <summary>
		''' Walks every descendant and skips grouping nodes. A leaf is included when FiltroParametro
		''' is set and NombreParametro is not empty. Duplicates are not removed.
		''' </summary>
		Public Function FiltrosConParametros() As IEnumerable(Of FiltroConsulta)
			Dim lista = New List(Of FiltroConsulta)()
			For Each filtro In TodosLosFiltrosConsultas()
				If filtro.EsCarpeta Then Continue For

                If filtro.FiltroParametro And filtro.NombreParametro <> "" Then
                    lista.Add(filtro)
                End If

                ' Caso de parámetro variables
				If filtro.ObjetoFiltrado IsNot Nothing AndAlso filtro.ObjetoFiltrado.FiltrosConsulta IsNot Nothing AndAlso filtro.ObjetoFiltrado.FiltrosConsulta IsNot Me Then
					lista.AddRange(filtro.ObjetoFiltrado.FiltrosConsulta.FiltrosConParametros())
				End If
			Next

			Return lista
		End Function

		''' <summary>
		''' Removing a child and adding one both notify the panel. This happens only when the parent
		''' is a Consulta and a PanelPadre exists.
		''' </summary>
		Private Sub FiltrosConsultas_HijoEliminadoEvent() Handles Me.HijoEliminadoEvent
            If ConsultaPadre() IsNot Nothing Then ConsultaPadre.Consultas.PanelPadre?.RaiseConsultaCambiada()
        End Sub

		Private Sub FiltrosConsultas_NuevoHijo(sender As Object, e As SydadexNuevoHijoEventArgs) Handles Me.NuevoHijo
            If ConsultaPadre() IsNot Nothing Then ConsultaPadre.Consultas.PanelPadre?.RaiseConsultaCambiada()
        End Sub

		''' <summary>
		''' Refreshes the icon of every descendant, grouping nodes included.
		''' </summary>
		Public Sub ActualizarIconos()
			For Each f As FiltroConsulta In TodosLosFiltrosConsultas()
				f.ActualizarIcono()
			Next
		End Sub
	End Class
End Namespace
