' Manages the sheets of a single catalog. Each BI_HOJAS row is wrapped as a Hoja and offered for
' For Each and LINQ. NuevaHoja adds a row linked to the owning catalog and wraps it.
Imports Sydadex.BI.Core

Namespace Catalogos
    <AttMetaClase(TiposBase.Hojas, TiposBase.Catalogo)>
    Public NotInheritable Class Hojas
        Inherits ClaseBase
        Implements IEnumerable(Of Hoja)

#Region "Lectura"

        Public Sub New(ByVal padre As Catalogo)
            MyBase.New(padre, Nothing)

            Nombre = "Hojas"

            ' Passes BI_HOJAS to DefineHijos, and NewClaseHija wraps each row as a Hoja.
            DefineHijos(Repo.Ds.BI_HOJAS)
        End Sub

        Public Function Catalogo() As Catalogo
            Return DirectCast(Padre, Catalogo)
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Dim c As New Hoja(Me, dr)

            Return c
        End Function

#End Region '/Lectura

#Region "Interfaz IEnumerable (Nos permite utilizarla en  sentenecias  Linq)"

        ''' <summary>
        ''' Returns an enumerator over a copied list; the cast throws if a child is not a Hoja.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of Hoja) Implements IEnumerable(Of Hoja).GetEnumerator
            Dim l As New List(Of Hoja)

            For Each h As Hoja In Hijos()
                l.Add(h)
            Next

            Return l.GetEnumerator
        End Function

        Public Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Hijos.GetEnumerator
        End Function

#End Region '/Interfaz IEnumerable (Nos permite utilizarla en  sentenecias  Linq)

#Region "Crear / Borrar"

        ''' <summary>
        ''' Sets only the id, the catalog link and a default name, then attaches the row before
        ''' wrapping it. Unlike NuevoCatalogo, it does not call LeeHijos first.
        ''' </summary>
        Public Function NuevaHoja() As Hoja
            Dim hoja As Hoja
            Dim r As SydadexService.dsBingo.BI_HOJASRow = TablaHijosNewRow()

            r.ID_HOJA = Repo.NuevoId
            r.ID_CATALOGO = Catalogo.Id
            r.NOMBRE = "Nueva hoja"

            TablaHijosRows.Add(r)

            hoja = New Hoja(Me, r)

            Return hoja
        End Function

#End Region ' Crear / Borrar

    End Class
End Namespace
