' Acts as the root collection of a template tree and is the one place where template rows are
' created. The node has no DataRow of its own; it loads its children from BI_PLANTILLAS and wraps
' each row in a new Plantilla. Every creation method, public or Friend, funnels into the private
' three-argument NuevaPlantilla. That method fills a new row, adds it to the table and links it to
' its owner according to the parent's type. The display name and the owner link both depend on
' whether the collection sits under Recursos or under an Aplicacion.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General


Namespace Recursos
    <AttMetaClase(TiposBase.Plantillas, TiposBase.Recursos)>
    Public NotInheritable Class Plantillas
        Inherits ClaseBase

        Public Function TipoPadre() As TiposBase
            Return Me.Padre.Tipo
        End Function

        Public Function RecursosPadre() As Recursos
            If Me.Padre.Tipo = TiposBase.Recursos Then
                Return Me.Padre
            End If

            Return Nothing
        End Function

        Public Function AplicacionPadre() As Aplicacion
            If Me.Padre.Tipo = TiposBase.Aplicacion Then
                Return Me.Padre
            End If

            Return Nothing
        End Function

        Sub New(ByVal padre As ClaseBase)
            ' Passes Nothing as the row, which makes this a fixed container node rather than a
            ' stored record.
            MyBase.new(padre, Nothing)
            Nombre = "Plantillas"

            DefineHijos(Repo.Ds.BI_PLANTILLAS)
        End Sub

        ''' <summary>
        ''' Collects every descendant of type Plantilla at any depth, unlike SubPlantillas, which
        ''' keeps direct children only.
        ''' </summary>
        Function TodosLosPlantillas() As IEnumerable(Of Plantilla)
            Dim lista As New List(Of Plantilla)

            For Each u As Plantilla In DescendientesTipo(TiposBase.Plantilla)
                lista.Add(u)
            Next

            Return lista
        End Function

        Function SubPlantillas() As IEnumerable(Of Plantilla)
            Dim lista As New List(Of Plantilla)

            For Each u As Plantilla In Hijos()
                If u.Tipo = TiposBase.Plantilla Then lista.Add(u)
            Next

            Return lista
        End Function


        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Plantilla(Me, dr)
        End Function

        Public Overrides Property Nombre() As String
            Get
                ' The name is derived from the parent: under Recursos it is "Plantillas globales",
                ' anywhere else "Plantillas". The setter discards any value, including the one
                ' assigned in the constructor.
                If Me.RecursosPadre Is Nothing Then Return "Plantillas"

                Return "Plantillas globales"
            End Get
            Set(value As String)

            End Set
        End Property

        Public ReadOnly Property Aplicacion() As Aplicacion
            Get
                If Me.Padre.Tipo = TiposBase.Aplicacion Then
                    Return Me.Padre
                End If

                Return Nothing
            End Get
        End Property

        Function NuevaPlantillaDe(panelOrigen As Panel) As Plantilla
            ' Copies a panel into a new non-folder template and prefixes the panel's name. Copying
            ' the properties relies on the Plantilla constructor having given every non-folder
            ' template a Propiedades object.
            If panelOrigen Is Nothing Then Throw New SydadexArgumentoNulo
            Dim nueva As Plantilla = NuevaPlantilla(Me, False, panelOrigen.TipoPresentacion)

            nueva.Nombre = "Plantilla de " & panelOrigen.Nombre
            nueva.Propiedades.CopiarDe(panelOrigen.Propiedades)
            ' Refreshes the icon after name and properties have been set; the constructor had
            ' already set it once from the new row.
            nueva.ActualizarIcono()

            Return nueva
        End Function

        Function NuevaCarpeta() As Plantilla
            ' Folders pass Tabla only as a nominal type; the row stores an empty TIPO_ELEMENTO for
            ' them.
            Return NuevaPlantilla(Me, True, TiposPresentacion.Tabla)
        End Function

        Friend Function NuevaCarpeta(padre As Plantilla) As Plantilla
            Return NuevaPlantilla(padre, True, TiposPresentacion.Tabla)
        End Function

        Function NuevaPlantilla(tipoPresentacion As TiposPresentacion) As Plantilla
            Return NuevaPlantilla(Me, False, tipoPresentacion)
        End Function

        Friend Function NuevaPlantilla(padre As ClaseBase, tipoPresentacion As TiposPresentacion) As Plantilla
            Return NuevaPlantilla(padre, False, tipoPresentacion)
        End Function

        Private Function NuevaPlantilla(padre As ClaseBase, esCarpeta As Boolean, tipoPresentacion As TiposPresentacion) As Plantilla
            If padre Is Nothing Then Throw New SydadexArgumentoNulo("padre")
            ' All three owner keys start out null. At most one is set below, chosen by the parent
            ' type, and none is set if the parent is neither Plantillas nor Plantilla.
            Dim p As dsBingo.BI_PLANTILLASRow = TablaHijosNewRow()

            p.ID_PLANTILLA = Repo.NuevoId
            p.SetID_REPOSITORIONull()
            p.SetID_APLICACIONNull()
            p.SetID_PLANTILLA_PADRENull()

            If esCarpeta Then
                p.ES_GRUPO = True
                p.NOMBRE = "Nueva carpeta"
                p.TIPO_ELEMENTO = ""
            Else
                p.ES_GRUPO = False
                p.NOMBRE = "Nueva plantilla"
                p.TIPO_ELEMENTO = tipoPresentacion.ToString
            End If

            ' The row joins the children table before its owner key is filled in.
            TablaHijosRows.Add(p)

            If padre.Tipo = TiposBase.Plantillas Then
                ' The test reads the passed collection's Aplicacion, but the Id written is that of
                ' this collection's own parent (Me.Padre). For example, under an Aplicacion the
                ' row gets ID_APLICACION set to that application's Id.
                If DirectCast(padre, Plantillas).Aplicacion Is Nothing Then
                    p.ID_REPOSITORIO = Me.Padre.Id
                Else
                    p.ID_APLICACION = Me.Padre.Id
                End If
            ElseIf padre.Tipo = TiposBase.Plantilla Then
                p.ID_PLANTILLA_PADRE = padre.Id
            End If

            ' The wrapper is built with the requested parent, so a template created inside a
            ' folder hangs under that folder.
            Return New Plantilla(padre, p)
        End Function

    End Class
End Namespace
