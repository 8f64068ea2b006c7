' Keeps the BI objects of one catalog: folders, dimensions and indicators stored as rows of the
' BI_OBJETOS table, with this node as the top of their tree under the catalog. Drag and drop runs
' in two steps: AdmiteElDrop decides whether a table, field or object may land here, and
' ElementoDrop then turns it into new rows. A table becomes a folder holding one dimension per
' field, and an object from the cube's origin catalog is copied recursively. Every creation path
' ends in NuevoObjeto, which assigns the id and links the row either to the catalog or to a parent
' object.
Imports Sydadex.Bi.Core
Imports Sydadex.Framework
Imports Sydadex.Framework.General
Imports Sydadex.Sql

Namespace Catalogos

    <AttMetaClase(TiposBase.Objetos, TiposBase.Catalogo)>
    Public NotInheritable Class Objetos
        Inherits ClaseBase

        ''' <summary>
        ''' The node has no row of its own, so Nothing is passed as its DataRow. Its children come
        ''' from BI_OBJETOS and are wrapped through NewClaseHija.
        ''' </summary>
        Public Sub New(ByVal padre As Catalogo)
            MyBase.New(padre, Nothing)
            Nombre = "Objetos"
            DefineHijos(Repo.Ds.BI_OBJETOS)
        End Sub

        ''' <summary>
        ''' Copies whatever DescendientesTipo returns for the Objeto type into a new list, so
        ''' callers get a snapshot. SubObjetos, by contrast, looks only at the direct children.
        ''' </summary>
        Public Function TodosLosObjetos() As IEnumerable(Of Objeto)
            Dim vMisObjetos As New List(Of Objeto)
            For Each o As Objeto In DescendientesTipo(TiposBase.Objeto)
                vMisObjetos.Add(o)
            Next

            Return vMisObjetos
        End Function

        ''' <summary>
        ''' Keeps only those direct children whose Tipo is Objeto, in the order Hijos gives them.
        ''' </summary>
        Public Function SubObjetos() As IEnumerable(Of Objeto)
            Dim vMisObjetos As New List(Of Objeto)
            For Each h As Objeto In Hijos()
                If h.Tipo = TiposBase.Objeto Then
                    vMisObjetos.Add(h)
                End If
            Next
            Return vMisObjetos
        End Function

        Public Function Catalogo() As Catalogo
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
            Return New Objeto(Me, dr)
        End Function

        ''' <summary>
        ''' Accepts a child only if it is an Objeto whose Objetos link points to this very instance.
        ''' An object from another catalog's tree is rejected.
        ''' </summary>
        Default Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As Core.ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New General.SydadexArgumentoNulo("h")

                If h.Tipo = TiposBase.Objeto AndAlso CType(h, Objeto).Objetos Is Me Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Its rules match the branches of ElementoDrop. A table, placed table or field is accepted
        ''' only if it belongs to this catalog. An object is accepted only when it is not a filter,
        ''' this catalog is a cube and the object comes from the cube's origin catalog. Every other
        ''' type is rejected.
        ''' </summary>
        Public Overrides ReadOnly Property AdmiteElDrop(ByVal h As Core.ClaseBase) As Boolean
            Get
                If h Is Nothing Then Throw New General.SydadexArgumentoNulo("h")

                If h.Tipo = TiposBase.TablaEnHoja Then
                    Dim the = CType(h, TablaEnHoja)
                    ' A placed table without an underlying Tabla is refused, because
                    ' CrearCarpetaTabla would create nothing for it.
                    If the.Catalogo Is Catalogo() And Not (the.Tabla Is Nothing) Then
                        Return True
                    End If
                ElseIf h.Tipo = TiposBase.Tabla Then
                    Dim vt = CType(h, Tabla)
                    If vt.Catalogo Is Catalogo Then
                        Return True
                    End If
                ElseIf h.Tipo = TiposBase.Campo Then
                    Dim vCampo = CType(h, Campo)
                    If (vCampo.Tabla IsNot Nothing) AndAlso
                       (vCampo.Tabla.Catalogo Is Catalogo) Then
                        Return True
                    End If
                ElseIf h.Tipo = TiposBase.Objeto Then
                    Dim vo = CType(h, Objeto)

                    If vo.EsFiltro Then
                        Return False
                    Else
                        If Catalogo.EsCubo AndAlso vo.Catalogo Is Catalogo.CatalogoOrigen Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Searches only the direct children, not nested folders. It returns the first folder whose
        ''' name matches, or Nothing if none does.
        ''' </summary>
        Public Function BuscarCarpeta(ByVal carpeta As String) As Objeto
            Return (From p In SubObjetos() _
                    Where p.Nombre = carpeta _
                    And p.TipoObjeto = TiposObjetos.ObjetoCarpeta).FirstOrDefault()
        End Function

        Public Function BuscarObjeto(ByVal idObjeto As Integer) As Objeto
            Return BuscarPrimo(idObjeto, Repo.Ds.BI_OBJETOS)
        End Function

        ''' <summary>
        ''' Busca por identificador. Case insensitive.
        ''' </summary>
        Public Function BuscarObjeto(ByVal identificador As String) As Objeto
            ' Both sides are upper-cased with the invariant culture, so "ventas" matches "VENTAS".
            ' SingleOrDefault throws if two objects of the tree share an identifier regardless of
            ' case.
            Return (From p In TodosLosObjetos() _
                    Where p.Identificador.ToUpperInvariant = identificador.ToUpperInvariant()).SingleOrDefault()
        End Function

        ''' <summary>
        ''' The dropped item must already have passed AdmiteElDrop. A field from another catalog is
        ''' silently ignored here. An object that is not from the origin of a cube falls through to
        ''' the base handling.
        ''' </summary>
        Public Overrides Sub ElementoDrop(ByVal o As Core.ClaseBase)
            If o Is Nothing Then Throw New SydadexArgumentoNulo("o")

            If o.Tipo = TiposBase.TablaEnHoja Then
                Dim te = CType(o, TablaEnHoja)
                CrearCarpetaTabla(te.Tabla)
            ElseIf o.Tipo = TiposBase.Tabla Then
                Dim t = CType(o, Tabla)
                CrearCarpetaTabla(t)
            ElseIf o.Tipo = TiposBase.Campo Then
                Dim c = CType(o, Campo)
                If (c.Tabla IsNot Nothing) AndAlso
                   (c.Tabla.Catalogo Is Catalogo) Then
                    CrearObjetoCampo(c)
                End If
            ElseIf o.Tipo = TiposBase.Objeto Then
                Dim vo = CType(o, Objeto)

                If vo.Catalogo Is Catalogo.CatalogoOrigen _
                   AndAlso Catalogo.EsCubo Then
                    ' Filters are skipped inside DropObjetoCubo, not here.
                    DropObjetoCubo(vo, Me)
                Else
                    MyBase.ElementoDrop(o)
                End If
            Else
                MyBase.ElementoDrop(o)
            End If
        End Sub

        ''' <summary>
        ''' Each object in the whole tree drops its caches, not only the direct children.
        ''' </summary>
        Public Sub ResetTodasTablasPrecalculadas()
            For Each o In TodosLosObjetos()
                o.ResetCaches()
            Next
        End Sub

        Public Function NuevaCarpeta(ByVal nombre As String) As Objeto
            Dim o = NuevoObjeto(Me, TiposObjetos.ObjetoCarpeta)
            o.Nombre = nombre
            Return o
        End Function

        Public Function NuevoObjeto(ByVal tipo As TiposObjetos) As Objeto
            Return NuevoObjeto(Me, tipo)
        End Function

        ''' <summary>
        ''' The row is filled, added to the child table, and only then wrapped in an Objeto. The
        ''' data type is set through the wrapper afterwards. Name and data type start as empty
        ''' strings.
        ''' </summary>
        Friend Function NuevoObjeto(ByVal objetoPadre As ClaseBase, ByVal tipo As TiposObjetos) As Objeto
            If objetoPadre Is Nothing Then Throw New SydadexArgumentoNulo("objetoPadre")

            Dim vObjeto As SydadexService.dsBingo.BI_OBJETOSRow
            Dim vNuevoObjeto As Objeto

            vObjeto = TablaHijosNewRow()

            ' These checks run before any column is written, so a failure leaves no partial row in
            ' the table.
            If vObjeto Is Nothing Then Throw New Sydadex.Sql.SydadexException("TablaHijosNewRow nulo")
            If Repo() Is Nothing Then Throw New Sydadex.Sql.SydadexException("Repo nulo")
            If Catalogo() Is Nothing Then Throw New Sydadex.Sql.SydadexException("Catálogo nulo")

            vObjeto.ID_OBJETO = Repo.NuevoId()
            vObjeto.ID_CATALOGO = Catalogo.Id
            vObjeto.TIPO_OBJETO = tipo.ToString()

            ' Exactly one link is kept. A top-level object points to the catalog and has no parent
            ' object. A nested object points to its parent object and has a null catalog id. For
            ' any other parent type, the catalog id set above stays.
            If objetoPadre.Tipo = TiposBase.Objetos Then
                vObjeto.SetID_OBJETO_PADRENull()
                vObjeto.ID_CATALOGO = objetoPadre.Id
            ElseIf objetoPadre.Tipo = TiposBase.Objeto Then
                vObjeto.ID_OBJETO_PADRE = objetoPadre.Id
                vObjeto.SetID_CATALOGONull()
            End If

            vObjeto.NOMBRE = ""
            vObjeto.TIPO_DATO = ""

            TablaHijosRows.Add(vObjeto)

            vNuevoObjeto = New Objeto(objetoPadre, vObjeto)

            ' Indicators default to Numero and every other kind defaults to Caracter.
            ' CrearObjetoCampo may overwrite this with the field's own type.
            If tipo = TiposObjetos.ObjetoIndicador Then
                vNuevoObjeto.TipoDato = TiposDatoBNG.Numero
            Else
                vNuevoObjeto.TipoDato = TiposDatoBNG.Caracter
            End If

            Return vNuevoObjeto
        End Function

        ''' <summary>
        ''' Crea una carpeta en nuestros objetos de bingo que llevee los objetos de bingo
        ''' basados en la tabla t. Devuelve la carpeta con estos objetos
        ''' </summary>
        Public Function CrearCarpetaTabla(ByVal t As Tabla) As Objeto
            Return CrearCarpetaTabla(t, Me)
        End Function

        ''' <summary>
        ''' Returns Nothing, and creates nothing, when t is Nothing. Otherwise it creates the
        ''' folder, with its name taken from the table alias and capitalized, and adds one dimension
        ''' per field in t.Campos order.
        ''' </summary>
        Friend Function CrearCarpetaTabla(ByVal t As Tabla, ByVal padre As ClaseBase) As Objeto
            Dim o As Objeto

            If t IsNot Nothing Then
                o = NuevoObjeto(padre, TiposObjetos.ObjetoCarpeta)

                o.Nombre = General.Cadena.Capitaliza(t.NombreAlias)

                For Each c As Campo In t.Campos
                    CrearObjetoCampo(c, o)
                Next
                Return o
            Else
                Return Nothing
            End If

        End Function

        Public Function CrearObjetoCampo(ByVal c As Campo) As Objeto
            Return CrearObjetoCampo(c, Me)
        End Function

        ''' <summary>
        ''' Dada un campo crea los objetos necesarios bajo el padre Padre
        ''' </summary>
        Friend Function CrearObjetoCampo(ByVal c As Campo, ByVal padre As ClaseBase) As Objeto
            Dim o As Objeto
            Dim lt As List(Of Tabla)

            If c Is Nothing Then Throw New General.SydadexArgumentoNulo("c")

            o = NuevoObjeto(padre, TiposObjetos.ObjetoDimension)

            o.Nombre = General.Cadena.Capitaliza(c.Nombre)

            lt = New List(Of Tabla)
            lt.Add(c.Tabla)

            o.ClausulaSelect = c.NombreCompleto
            If c.TipoDato IsNot Nothing Then
                o.TipoDato = c.TipoDato.TipoDatoBng
            End If

            Return o
        End Function

        ''' <summary>
        ''' Dado un objeto origen que es un Hechos o de Informe
        ''' lo duplica en mi catalogo
        ''' </summary>
        Friend Sub DropObjetoCubo(ByVal o As Objeto, ByVal Padre As ClaseBase)
            If Not o.EsFiltro Then
                Dim vCopia As Objeto
                vCopia = NuevoObjeto(Padre, o.TipoObjeto)
                vCopia.Nombre = o.Nombre
                vCopia.Formato = o.Formato
                vCopia.ObjetoOrigen = o

                If o.EsCarpeta Then
                    For Each io As Objeto In o.SubObjetos
                        DropObjetoCubo(io, vCopia)
                    Next
                End If
            End If
        End Sub

    End Class

End Namespace
