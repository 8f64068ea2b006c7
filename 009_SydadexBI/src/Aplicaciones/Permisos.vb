' Holds the permission rows of one owner element, which may be an application, catalog, object or
' report, and enumerates them as Permiso objects. NuevoPermiso creates a row in the permissions
' table with a fresh id and the owner key matching the parent's type, adds it to the table and
' wraps it. PermisoDe picks the permission that applies to a given user. The typed parent
' accessors return the owner only when its type matches.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService

Namespace Aplicaciones

    <AttMetaClase(TiposBase.Permisos, TiposBase.Aplicacion)> _
    Public NotInheritable Class Permisos
        Inherits ClaseBase
        Implements IEnumerable(Of Permiso)

        ''' <summary>
        ''' Scans the permissions in child order and keeps the last one whose user u belongs to, so
        ''' later entries win over earlier ones; returns Nothing when none applies. u must not be
        ''' Nothing whenever any permission has a user, or the call throws.
        ''' </summary>
        Public Function PermisoDe(ByVal u As Repositorio.Usuario) As Permiso
            Return Me.Where(Function(p) Not p.Usuario Is Nothing AndAlso u.Pertenece(p.Usuario)).LastOrDefault
        End Function
        Public Overrides Property Nombre() As String
            Get
                ' Report and object owners fall through to the generic name.
                If Me.AplicacionPadre IsNot Nothing Then Return "Permisos de aplicación"
                If Me.CatalogoPadre IsNot Nothing Then Return "Permisos de catálogo"
                Return "Permisos"
            End Get
            Set(ByVal value As String)

            End Set
        End Property
        Public Function NuevoPermiso(ByVal grupo As Repositorio.Usuario, ByVal perfil As PerfilesPredeterminados) As Permiso
            ' The profile setter checks this collection's parent type, so for an Objeto owner a
            ' requested SoloLectura is stored as ControlTotal here too.
            Dim p = Me.NuevoPermiso
            p.Usuario = grupo
            p.PerfilPredeterminado = perfil
            Return p
        End Function
        Public Function NuevoPermiso() As Permiso
            Dim p = Me.Padre
            ' The row gets a new repository id and the key column for the parent's type; a parent
            ' of any other type gets no owner key.
            Dim dr As dsBingo.BI_PERMISOSRow = TablaHijosNewRow()
            dr.ID_PERMISO = Me.Repo.NuevoId
            If p.Tipo = TiposBase.Aplicacion Then
                dr.ID_APLICACION = p.Id
                dr.SetID_CATALOGONull()
                dr.SetID_OBJETONull()
                dr.SetID_INFORMENull()
            ElseIf p.Tipo = TiposBase.Catalogo Then
                dr.SetID_APLICACIONNull()
                dr.SetID_OBJETONull()
                dr.SetID_INFORMENull()
                dr.ID_CATALOGO = p.Id
            ElseIf p.Tipo = TiposBase.Objeto Then
                dr.SetID_APLICACIONNull()
                dr.SetID_INFORMENull()
                dr.ID_OBJETO = p.Id
            ElseIf p.Tipo = TiposBase.Informe Then
                dr.SetID_APLICACIONNull()
                dr.SetID_OBJETONull()
                dr.ID_INFORME = p.Id
            End If
            ' The row joins the table before it is wrapped and returned.
            Me.TablaHijosRows.Add(dr)
            Return New Permiso(Me, dr)
        End Function

        ''' <summary>
        ''' El padre puede ser un Informe, Aplicacion, Catalogo u Objeto. Esta propiedad sirve para saber en el saveTables en que caso estamos
        ''' </summary>
        Public Function TipoPadre() As TiposBase
            Return Me.Padre.Tipo
        End Function
        ''' <summary>
        ''' Solo devuelve algo si el elemento que tiene permisos es un informe
        ''' </summary>
        Public Function InformePadre() As Informe
            ' The owner is returned through an implicit conversion only after its type is checked,
            ' so a mismatched owner gives Nothing instead of a cast error.
            If Me.Padre.Tipo = TiposBase.Informe Then
                Return Me.Padre
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Solo devuelve algo si el elemento que tiene permisos es una aplicación
        ''' </summary>
        Public Function AplicacionPadre() As Aplicacion
            If Me.Padre.Tipo = TiposBase.Aplicacion Then
                Return Me.Padre
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Solo devuelve algo si el elemento que tiene permisos es un Objeto
        ''' </summary>
        Public Function ObjetoPadre() As Catalogos.Objeto
            If Me.Padre.Tipo = TiposBase.Objeto Then
                Return Me.Padre
            End If
            Return Nothing
        End Function
        ''' <summary>
        ''' Solo devuelve algo si el elemento que tiene permisos es un catalogo
        ''' </summary>
        Public Function CatalogoPadre() As Catalogos.Catalogo
            If Me.Padre.Tipo = TiposBase.Catalogo Then
                Return Me.Padre
            End If
            Return Nothing
        End Function

#Region "Constructores"
        Public Sub New(ByVal padre As ClaseBase)
            ' The collection has no row of its own; its children come from the permissions table
            ' through DefineHijos.
            MyBase.New(padre, Nothing)
            Me.Nombre = "Permisos"
            DefineHijos(Me.Repo.Ds.BI_PERMISOS)
        End Sub
        ''' <summary>
        ''' Wraps each child row of that table as a Permiso.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Permiso(Me, dr)
        End Function
        Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Permiso) Implements System.Collections.Generic.IEnumerable(Of Permiso).GetEnumerator
            ' Copies the children into a new list, so generic enumeration runs over a snapshot
            ' that later additions do not change.
            Dim l As New List(Of Permiso)
            For Each p As Permiso In Me.Hijos
                l.Add(p)
            Next
            Return l.GetEnumerator
        End Function
        ''' <summary>
        ''' The non-generic path enumerates Hijos directly, without the snapshot.
        ''' </summary>
        Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Hijos.GetEnumerator
        End Function
#End Region
    End Class

End Namespace
