' Manages a collection of report nodes that hangs either from an application or, as an ad hoc
' collection, from a parent report. Child Informe objects are built from rows of the BI_INFORMES
' table, which DefineHijos binds in each constructor and NewClaseHija turns into objects. New
' reports and folders are created as rows first, then wrapped. AplicacionEfectiva walks up the
' hierarchy to find the owning application, and AdmiteElHijo uses it to accept only reports from
' that same application.
Imports Sydadex.BI.Core

Namespace Aplicaciones

<AttMetaClase(TiposBase.Informes, TiposBase.Aplicacion)>
Public NotInheritable Class Informes
    Inherits ClaseBase
    Implements IEnumerable(Of Informe)

    Sub New(ByVal padre As Aplicacion)
        MyBase.New(padre, Nothing)
        Nombre = "Informes"
        ' Binds this collection's children to the BI_INFORMES table, so Hijos and NewClaseHija
        ' work on its rows.
        DefineHijos(Repo.ds.BI_INFORMES)
    End Sub

    Public Function TodosLosInformes() As IEnumerable(Of Informe)
        Dim inis As New List(Of Informe)
        ' Collects every descendant of type Informe, not just direct children, into a new list.
        For Each m As Informe In DescendientesTipo(TiposBase.Informe)
            inis.Add(m)
        Next
        Return inis
    End Function

    ''' <summary>
    ''' Retorna los informes contenidos directamente (no recursivo)
    ''' en este, que son los descendientes propiamente dicho
    ''' </summary>
    Public Function SubInformes() As IEnumerable(Of Informe)
        Dim inis As New List(Of Informe)
        For Each m As Informe In Hijos()
            If m.Tipo() = TiposBase.Informe Then
                inis.Add(m)
            End If
        Next
        Return inis
    End Function

    Public Function Aplicacion() As Aplicacion
        Return CType(MyBase.Padre(), Aplicacion)
    End Function

    Protected Overrides Function NewClaseHija(ByVal dr As DataRow) As ClaseBase
        Return New Informe(Me, dr)
    End Function

    ''' <summary>
    ''' Contructor para informe hereditario
    ''' </summary>
    Sub New(ByVal padre As Informe)
        ' Ad hoc variant: the parent is a report, so EsAdHoc returns True for this instance.
        MyBase.New(padre, Nothing)
        Nombre = "Informes ad hoc"
        DefineHijos(Repo.ds.BI_INFORMES)
    End Sub

    Public Function AplicacionEfectiva() As Aplicacion

        ' Recursive climb: when the parent is a report, it asks that report's own Informes
        ' collection, which repeats until an application parent is reached. Any other parent type
        ' yields Nothing.
        If Padre.Tipo() = TiposBase.Aplicacion Then
            Return CType(MyBase.Padre(), Aplicacion)
        ElseIf Padre.Tipo() = TiposBase.Informe Then
            Return CType(Padre, Informe).Informes.AplicacionEfectiva

        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Validaciones jerárquicas
    ''' </summary>
    Default Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
        Get
            If h Is Nothing Then
                Throw New Sydadex.Framework.General.SydadexArgumentoNulo("h")
            End If
            Dim v As Boolean
            ' Children that are not Informe leave v at its default False and are rejected. An
            ' Informe also needs the base rule and must resolve to the very same application
            ' object as this collection.
            If h.Tipo() = TiposBase.Informe Then
                v = MyBase.AdmiteElHijo(h) AndAlso CType(h, Informe).AplicacionEfectiva() Is AplicacionEfectiva()
            End If
            Return v
        End Get
    End Property

    Friend Function EsAdHoc() As Boolean
        Return Padre.Tipo() <> TiposBase.Aplicacion
    End Function
    ''' <summary>
    ''' Crea un informe vacío con nombre por defecto
    ''' </summary>
    Public Function NuevoInforme() As Informe
        Return NuevoInforme(Me, False)
    End Function

    ''' <summary>
    ''' Crea una carpeta de informes vacía con nombre por defecto
    ''' </summary>
    Public Function NuevaCarpeta() As Informe
        Return NuevoInforme(Me, True)
    End Function
    Friend Function NuevoInforme(ByVal CarpetaPadre As ClaseBase, ByVal EsCarpeta As Boolean) As Informe

        Dim nRow As SydadexService.dsBingo.BI_INFORMESRow
        ' The new row comes from the parent's child table, so its columns match BI_INFORMES.
        nRow = CarpetaPadre.TablaHijosNewRow()
        ' A collection under an application links the row by ID_APLICACION. An ad hoc collection,
        ' or a folder report given as parent, links it by ID_INFORME_PADRE.
        If CarpetaPadre.Tipo() = TiposBase.Informes Then
            If CType(CarpetaPadre, Informes).EsAdHoc() Then
                nRow.ID_INFORME_PADRE = CarpetaPadre.Id()

            Else
                nRow.ID_APLICACION = CarpetaPadre.Id()

            End If
        Else
            nRow.ID_INFORME_PADRE = CarpetaPadre.Id()
        End If
        nRow.MOSTRAR_TITULO = True

        ' Repo supplies the key; the name and description are only defaults.
        nRow.ID_INFORME = Repo.NuevoId()
        nRow.DESCRIPCION = ""
        If EsCarpeta Then
            nRow.NOMBRE = "Nueva carpeta"
        Else
            nRow.NOMBRE = "Nuevo informe"
        End If
        nRow.ES_CARPETA = EsCarpeta
        nRow.FECHA_CREACION = DateTime.Now

        ' The row is registered in this collection's child rows before the Informe object is built
        ' over it.
        TablaHijosRows.Add(nRow)

        Dim nuevoInf As Informe
        nuevoInf = New Informe(CarpetaPadre, nRow)
        If EsCarpeta = False Then
            ' Only real reports, not folders, start with one panel group holding a base panel.
            nuevoInf.Paneles.NuevoPanelGrupo.NuevoPanelBase()
        End If
        Return nuevoInf

    End Function

    ''' <summary>
    ''' Recursivo, devuelve el primer informe no carpeta que encuentre o nothing si no hay ninguno
    ''' </summary>
    Public Function PrimerInforme() As Informe
        For Each i As Informe In TodosLosInformes()
            If i.EsCarpeta = False Then
                Return i
            End If
        Next

        'al devolver nulo esto debería de considerarse un error del cliente
        Return Nothing
    End Function
#Region " IEnumerable(Of Informe) "

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Informe) Implements System.Collections.Generic.IEnumerable(Of Informe).GetEnumerator
        Dim inis As New List(Of Informe)
        ' Yields a new list of the direct children.
        For Each m As Informe In Hijos()
            inis.Add(m)
        Next
        Return inis.GetEnumerator()
    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        ' The non-generic enumerator goes straight to the Hijos enumerator, with no list in
        ' between.
        Return Hijos.GetEnumerator()
    End Function
#End Region

End Class
End Namespace
