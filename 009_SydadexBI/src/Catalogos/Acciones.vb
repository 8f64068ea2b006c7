' Acts as the root of a catalog's action tree. It has no DataRow of its own, and its direct
' children are BI_ACCIONES rows. Every action and folder is created through the private
' NuevaAccion, whether it sits at the root or inside a folder. That method adds the row to this
' root's child table and wraps it in an Accion under the requested parent.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService.dsBingo

Namespace Catalogos

    <AttMetaClase(TiposBase.Acciones, TiposBase.Catalogo)>
    Public NotInheritable Class Acciones
        Inherits ClaseBase

        Public Sub New(ByVal miPadre As Catalogo)
            MyBase.New(miPadre, Nothing)
            MyBase.Nombre = "Acciones"
            DefineHijos(Repo.Ds.BI_ACCIONES)
        End Sub

        ''' <summary>
        ''' Collects every Accion at any depth, while SubAcciones returns only direct children.
        ''' </summary>
        Public Function TodosLosAcciones() As IEnumerable(Of Accion)
            Dim a As New List(Of Accion)
            For Each r As Accion In DescendientesTipo(TiposBase.Accion)
                a.Add(r)
            Next
            Return a
        End Function

        Public Function SubAcciones() As IEnumerable(Of Accion)
            Dim a As New List(Of Accion)
            For Each c As Accion In Hijos
                If c.Tipo = TiposBase.Accion Then
                    a.Add(c)
                End If
            Next
            Return a
        End Function

        Public Function Catalogo() As Catalogo
            Return Padre()
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New Accion(Me, dr)
        End Function

        ''' <summary>
        ''' Looks up the id against BI_ACCIONES through BuscarPrimo.
        ''' </summary>
        Public Function BuscaAccion(ByVal id As Integer) As Accion
            Return BuscarPrimo(id, Repo.Ds.BI_ACCIONES)
        End Function

        ''' <summary>
        ''' Accepts an action only when its Acciones root is this instance, so actions cannot be
        ''' moved under a different root.
        ''' </summary>
        Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then
                    Throw New ArgumentNullException("h")
                End If
                If h.Tipo = TiposBase.Accion Then
                    Return CType(h, Accion).Acciones Is Me
                Else
                    Return False
                End If
            End Get
        End Property

        Public Function NuevaAccion() As Accion
            Return NuevaAccion(Me, False)
        End Function

        Public Function NuevaCarpeta() As Accion
            Return NuevaAccion(Me, True)
        End Function

        ''' <summary>
        ''' Friend entry point used by Accion.NuevaAccion and Accion.NuevaCarpeta, which first check
        ''' that the parent is a folder.
        ''' </summary>
        Friend Function NuevaAccion(ByVal carpetaPadre As ClaseBase) As Accion
            If carpetaPadre Is Nothing Then Throw New ArgumentNullException("carpetaPadre")
            Return NuevaAccion(carpetaPadre, False)
        End Function

        Friend Function NuevaCarpeta(ByVal carpetaPadre As ClaseBase) As Accion
            If carpetaPadre Is Nothing Then Throw New ArgumentNullException("carpetaPadre")
            Return NuevaAccion(carpetaPadre, True)
        End Function

        ''' <summary>
        ''' The parent type decides the foreign key. Under the root, the row gets ID_CATALOGO set to
        ''' carpetaPadre.Id, and under a folder it gets ID_ACCION_PADRE instead. For example,
        ''' NuevaCarpeta() called on the root sets ID_CATALOGO, sets ES_CARPETA to True and gives
        ''' the name "Nueva carpeta".
        ''' </summary>
        Private Function NuevaAccion(ByVal carpetaPadre As ClaseBase, ByVal comoCarpeta As Boolean) As Accion
            If carpetaPadre Is Nothing Then Throw New ArgumentNullException("carpetaPadre")

            Dim r As BI_ACCIONESRow = TablaHijosNewRow()
            r.ID_ACCION = Repo.NuevoId
            If carpetaPadre.Tipo() = TiposBase.Acciones Then
                r.ID_CATALOGO = carpetaPadre.Id
            Else
                r.ID_ACCION_PADRE = carpetaPadre.Id
            End If
            r.CODIGO = ""
            r.DESCRIPCION = ""
            If comoCarpeta Then
                r.NOMBRE = "Nueva carpeta"
            Else
                r.NOMBRE = "Nueva acción"
            End If
            r.ES_CARPETA = comoCarpeta

            ' The row always goes into this root's child table, even when its parent is a folder.
            ' Only the returned Accion is attached under carpetaPadre.
            TablaHijosRows.Add(r)
            Return New Accion(carpetaPadre, r)
        End Function

    End Class

End Namespace
