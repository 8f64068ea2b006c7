' Manages the catalogs that belong to one parent, which is either an application or a repository,
' and exposes them as Catalogo objects for For Each and LINQ. Child objects come from BI_CATALOGOS
' rows, which NewClaseHija wraps one by one. NuevoCatalogo builds a new catalog by filling in a
' fresh row, adding it to the child table and then wrapping it, so the object always sits on an
' attached row. The lookups by id, name and Guid all scan the children in a straight line.
' ImportarCatalogo copies a catalog from elsewhere and refuses one whose Guid is already present.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Aplicaciones

Namespace Catalogos
    <AttMetaClase(TiposBase.Catalogos, TiposBase.Repo)>
    Public NotInheritable Class Catalogos
        Inherits ClaseBase
        Implements IEnumerable(Of Catalogo)

#Region "Propiedades"

        Public Const ParametroUsuario As String = "@USER"

        Public Function TipoPadre() As TiposBase
            Return Padre.Tipo()
        End Function

        ''' <summary>
        ''' Returns Nothing unless the parent is an application, so callers must test the result
        ''' before using it.
        ''' </summary>
        Public Function AplicacionPadre() As Aplicacion
            If Padre.Tipo = TiposBase.Aplicacion Then
                Return DirectCast(Padre, Aplicacion)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Returns Nothing unless the parent is a repository; EsDeAplicacion and this method cover
        ''' the two owner kinds that NuevoCatalogo handles.
        ''' </summary>
        Public Function RepoPadre() As Repo
            If Padre.Tipo = TiposBase.Repo Then
                Return DirectCast(Padre, Repo)
            Else
                Return Nothing
            End If
        End Function

#End Region '/Propiedades

#Region "Constructores"

        Public Sub New(ByVal padre As ClaseBase)
            MyBase.New(padre, Nothing)

            Nombre = "Catálogos"

            ' Passes BI_CATALOGOS to DefineHijos; NewClaseHija below is the override that turns
            ' each of that table's rows into a Catalogo.
            DefineHijos(Repo.Ds.BI_CATALOGOS)
        End Sub

#End Region '/Constructores

#Region "Metodos de ClaseBase"

        ''' <summary>
        ''' Override through which ClaseBase turns a child DataRow into a Catalogo; it does no extra
        ''' setup.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Dim c As New Catalogo(Me, dr)

            Return c
        End Function

#End Region '/Metodos de ClaseBase

#Region "Interfaz IEnumerable (Nos permite utilizarla en  sentenecias  Linq)"

        ''' <summary>
        ''' Copies the children into a new list, so the enumeration runs over a snapshot; the cast
        ''' in the loop throws InvalidCastException if a child is not a Catalogo.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Catalogo) Implements IEnumerable(Of Catalogo).GetEnumerator
            Dim l As New List(Of Catalogo)

            For Each c As Catalogo In Hijos()
                l.Add(c)
            Next

            Return l.GetEnumerator
        End Function

        ''' <summary>
        ''' The non-generic path returns the children's own enumerator directly, without making a
        ''' snapshot copy.
        ''' </summary>
        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function

#End Region '/Interfaz IEnumerable (Nos permite utilizarla en  sentenecias  Linq)

#Region "Copia a otro repositorio"

        ''' <summary>
        ''' Names the catalog table and the permissions table as the ones that ClaseBase may defer
        ''' when copying to another repository.
        ''' </summary>
        Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
            Return New List(Of String) From {Repo.Ds.BI_CATALOGOS.TableName, Repo.Ds.BI_PERMISOS.TableName}
        End Function

        ''' <summary>
        ''' A null source throws an exception, but a duplicate Guid only shows a critical message
        ''' and returns, so the caller gets no error signal for a duplicate.
        ''' </summary>
        Public Sub ImportarCatalogo(ByVal catOrigen As Catalogo)
            If catOrigen Is Nothing Then
                Throw New ArgumentNullException("catOrigen")
            End If

            If BuscaCatalogoPorGuid(catOrigen.Guid) IsNot Nothing Then
                BoxBI.MensajeCritico("Este catálogo ya existe en esta solución. No es posible importarlo de nuevo.")
                Exit Sub
            End If

            ImportarElemento(catOrigen)
        End Sub

#End Region '/Copia a otro repositorio

#Region "Nuevo Catalogo"

        Public Function NuevoCatalogoRolap() As Catalogo
            Return NuevoCatalogo(False)
        End Function

        Public Function NuevoCatalogoMolap() As Catalogo
            Return NuevoCatalogo(True)
        End Function

        ''' <summary>
        ''' Calls LeeHijos before adding the row. Exactly one owner key is set, ID_APLICACION for an
        ''' application parent and ID_REPOSITORIO otherwise. The row is added before the wrapper is
        ''' built, and TablasPosponiblesLeidas is set to True so the new catalog is treated as
        ''' having nothing deferred to load.
        ''' </summary>
        Private Function NuevoCatalogo(ByVal esCubo As Boolean) As Catalogo

            LeeHijos()

            Dim R As SydadexService.dsBingo.BI_CATALOGOSRow = TablaHijosNewRow()
            R.ES_CUBO = esCubo
            If EsDeAplicacion() Then
                R.ID_APLICACION = AplicacionPadre.Id
            Else
                R.ID_REPOSITORIO = Repo.Id
            End If

            R.ID_CATALOGO = Repo.NuevoId
            R.NOMBRE = "Nuevo catalogo"
            R.DESCRIPCION = ""
            R.FECHA_CREACION = Date.Now
            R.FECHA_ACTUALIZACION = Date.Now
            ' ID_PROPIETARIO is set only when a user is connected; if none is, the column keeps
            ' whatever default the new row has.
            If Repo.UsuarioConectado() IsNot Nothing Then R.ID_PROPIETARIO = Repo.UsuarioConectado.Id

            R.SEGURO = True
            TablaHijosRows.Add(R)

            Dim cat As Catalogo = New Catalogo(Me, R)
            cat.TablasPosponiblesLeidas = True

            Return cat
        End Function

#End Region

#Region "Propiedades que determinan si  el  objeto  ha  sido  creado  a partir  de  una  aplicacion"

        Public Function EsDeAplicacion() As Boolean
            Return Padre.Tipo() = TiposBase.Aplicacion
        End Function

#End Region '/Propiedades que determinan si  el  objeto  ha  sido  creado  a partir  de  una  aplicacion

#Region "Bucle Courier"

        ''' <summary>
        ''' Compares with = and returns the first match, or Nothing if there is none; the DirectCast
        ''' throws if a child is not a Catalogo.
        ''' </summary>
        Public Function BuscaCatalogoPorGuid(ByVal guid As String) As Catalogo
            Return Hijos.Select(Function(c) DirectCast(c, Catalogo)).Where(Function(c) c.Guid = guid).FirstOrDefault
        End Function

#End Region '/Bucle Courier

#Region "Busquedas"

        ''' <summary>
        ''' Runs through the snapshot enumerator and returns the first catalog with this Id, or
        ''' Nothing if none matches.
        ''' </summary>
        Public Function BuscaCatalogo(ByVal id As Integer) As Catalogo
            For Each c As Catalogo In Me
                If c.Id = id Then
                    Return c
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' Needs an exact name match under the project's Option Compare setting; if two catalogs
        ''' share a name, only the first is returned.
        ''' </summary>
        Public Function BuscaCatalogo(ByVal nombre As String) As Catalogo
            For Each c As Catalogo In Me
                If c.Nombre = nombre Then
                    Return c
                End If
            Next

            Return Nothing
        End Function

#End Region '/Busquedas

    End Class
End Namespace
