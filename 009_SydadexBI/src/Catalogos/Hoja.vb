' Represents one sheet of a catalog. The sheet holds TablaEnHoja entries that place tables on it,
' and its display settings are stored directly in its BI_HOJAS row. Each property reads and writes
' that row on every access, with no cached copy. Tables are added through ImportarTablaEnHoja,
' which creates and attaches a BI_TABLAS_EN_HOJAS row before wrapping it.
' EliminaTablasInexistentes cleans up those placements, and Relaciones uses them to filter the
' catalog's relations down to the ones visible on this sheet.
Imports Sydadex.BI.Core


Namespace Catalogos
    <AttMetaClase(TiposBase.Hoja, TiposBase.Hojas)>
    Public NotInheritable Class Hoja
        Inherits ClaseBase

#Region "Propiedades"

        ''' <summary>
        ''' DirectCast assumes the parent is a Hojas; Catalogo goes up one more level from there.
        ''' </summary>
        Public Function Hojas() As Hojas
            Return DirectCast(Padre, Hojas)
        End Function

        Public Function Catalogo() As Catalogo
            Return Hojas.Catalogo
        End Function

        ''' <summary>
        ''' Gives the base row as the typed BI_HOJASRow that every setting property below uses.
        ''' </summary>
        Friend Function HojaRow() As SydadexService.dsBingo.BI_HOJASRow
            Return DataRow()
        End Function

        ''' <summary>
        ''' Raw stored value with no limits applied; TamanyoFuente is the public accessor that
        ''' applies the limit.
        ''' </summary>
        Private Property MiTamanyoFuente() As Single
            Get
                Return HojaRow.TAMANYO_FUENTE
            End Get
            Set(ByVal value As Single)
                HojaRow.TAMANYO_FUENTE = value
            End Set
        End Property

        ''' <summary>
        ''' This flag and the ones below write straight to the row, so each change lands in the
        ''' DataSet at once.
        ''' </summary>
        Public Property MostrarIconos As Boolean
            Get
                Return HojaRow.MOSTRAR_ICONOS
            End Get
            Set(value As Boolean)
                HojaRow.MOSTRAR_ICONOS = value
            End Set
        End Property

        Public Property MostrarNreg As Boolean
            Get
                Return HojaRow.MOSTRAR_NREG
            End Get
            Set(value As Boolean)
                HojaRow.MOSTRAR_NREG = value
            End Set
        End Property

        Public Property ColorearRelaciones As Boolean
            Get
                Return HojaRow.COLOREAR_RELACIONES
            End Get
            Set(value As Boolean)
                HojaRow.COLOREAR_RELACIONES = value
            End Set
        End Property


        ''' <summary>
        ''' Returns a snapshot list; the cast throws if any child is not a TablaEnHoja.
        ''' </summary>
        Public Function TablasEnHoja() As IEnumerable(Of TablaEnHoja)
            Dim lista As New List(Of TablaEnHoja)

            For Each teh As TablaEnHoja In Hijos()
                lista.Add(teh)
            Next

            Return lista
        End Function

        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            Return New TablaEnHoja(Me, dr)
        End Function

#End Region '/Propiedades

#Region "Imagenes por defecto"

        Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
            Return IcoHojaCatalogo16()
        End Function

        ''' <summary>
        ''' Shared across all Hoja instances and filled on first request, so the image is decoded
        ''' once per process.
        ''' </summary>
        Private Shared _IcoHojaCatalogo16 As Bitmap

        ''' <summary>
        ''' Decodes the embedded base64 image once. Wrapping the result in New Bitmap gives an image
        ''' that no longer depends on the stream, which lets the Using block dispose the stream
        ''' safely.
        ''' </summary>
        Public Shared Function IcoHojaCatalogo16() As Bitmap
            If _IcoHojaCatalogo16 Is Nothing Then
                Dim foto As String =
                    "iVBORw0KGgoAAAANSUhEUgAAABgAAAAYCAYAAADgdz34AAAAAXNSR0IArs4c6QAAAARn" &
                    "QU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdw" &
                    "nLpRPAAAAZ5JREFUSEvtlU1OwkAYhrmSp/As3sIjmLhx7RHcuHFhNFFDEBQEwSJQWigU" &
                    "2kL/gZbXGQqFyhTKz8KFTb5NGZ7n5Z2hTaX+r8QNXLlIxU1iSNxCAr54iZ/UeRmHOeaC" &
                    "2F9ABbtOJNE2wab6WJ8twoSSXdMlWH9yeras9eauiqTXdDqF5/sYjSewnTF004Wm2+ip" &
                    "BqSeDrE7QLbEY28BE66ZIZxvq7i8vt1P4M+Se9HkBN7pB8kpvCb09xNE4U5QCwP+1ZB3" &
                    "Eyw792A5IwxNB+rQCjsXJA2NloLvZg+VuoxSVUomoODVDZ3BDQfKwIKs6GjLQ7Dg+Uorm" &
                    "cAngonnwx1NYNkBXI2B01pocgrPlYTtApqcDTfWkgfwTgjPFPjNgvjk5Jz/qmUBL8yTp" &
                    "/M8nnP1eMF6cnteSxReJRtarnVR5CS8E3i2KIDCn3I1PGaqbMFqctNyMTBsKJqFLtnQ1" &
                    "uKMi31wvIxPAv/g2ngri3hdgT8Q+H2aYwvGngeHbKhB4MwzzoQ3w+QLeKxA7AR/8WPN2" &
                    "rOI3jj2HPaS+ivf/gElhv19ol3a1AAAAABJRU5ErkJggg=="

                Using mstream As New IO.MemoryStream(Convert.FromBase64String(foto))
                    _IcoHojaCatalogo16 = New Bitmap(Image.FromStream(mstream))
                End Using
            End If

            Return _IcoHojaCatalogo16
        End Function

#End Region '/Imagenes por defecto

#Region "Gestion de tablas"

        ''' <summary>
        ''' Places the table at the origin (0,0). It does not check ContieneTabla first; repeated
        ''' placements of the same table are the case that EliminaTablasInexistentes removes.
        ''' </summary>
        Public Function ImportarTablaEnHoja(t As Tabla) As TablaEnHoja
            Dim teh As TablaEnHoja = NuevaTablaEnHoja()

            teh.Tabla = t
            teh.PosicionTabla = New Drawing.Point(0, 0)

            Return teh
        End Function

        ''' <summary>
        ''' The row gets a new repository id and this sheet's Id as ID_HOJA, and it is attached
        ''' before the TablaEnHoja is built around it.
        ''' </summary>
        Private Function NuevaTablaEnHoja() As TablaEnHoja
            Dim teh As TablaEnHoja
            Dim r As SydadexService.dsBingo.BI_TABLAS_EN_HOJASRow = TablaHijosNewRow()

            r.ID_TABLA_EN_HOJA = Repo.NuevoId
            r.ID_HOJA = Id
            r.FECHA_CREACION = DateTime.Now
            r.FECHA_MODIFICACION = DateTime.Now

            TablaHijosRows.Add(r)

            teh = New TablaEnHoja(Me, r)

            Return teh
        End Function

#End Region '/Gestion de tablas

        Public Sub New(ByVal padre As Hojas, ByVal dr As System.Data.DataRow)
            MyBase.New(padre, dr)

            DefineHijos(Repo.Ds.BI_TABLAS_EN_HOJAS)
        End Sub

        ''' <summary>
        ''' Limits the size to 15. A stored 20 reads back as 8, and a stored 12 reads back as 12.
        ''' Setting a value above 15, such as 18, is ignored and keeps the old value. There is no
        ''' lower limit, so 0 or negative values are stored.
        ''' </summary>
        Public Property TamanyoFuente() As Single
            Get
                If MiTamanyoFuente <= 15 Then
                    Return MiTamanyoFuente
                Else
                    Return 8
                End If
            End Get
            Set(ByVal value As Single)
                If value <= 15 Then
                    MiTamanyoFuente = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Matches by reference with Is, and a Nothing table gives False.
        ''' </summary>
        Public Function ContieneTabla(ByVal t As Tabla) As Boolean
            If t Is Nothing Then Return False

            Return TablasEnHoja.Where(Function(teh) teh.Tabla Is t).Count <> 0
        End Function

        ''' <summary>
        ''' Loops over a ToArray copy so that entries can be deleted during the loop. It keeps the
        ''' first placement of each table and deletes placements whose table is Nothing as well as
        ''' later repeats. For example, the placements A, Nothing, A, B leave the first A and B.
        ''' </summary>
        Public Sub EliminaTablasInexistentes()
            Dim l As New List(Of Tabla)

            For Each teh As TablaEnHoja In TablasEnHoja.ToArray
                If teh.Tabla Is Nothing Then
                    teh.EliminaElemento()
                ElseIf l.Contains(teh.Tabla) Then
                    teh.EliminaElemento()
                Else
                    l.Add(teh.Tabla)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Keeps the catalog's relations that are not deleted and whose two tables are both placed
        ''' on this sheet. And evaluates both ContieneTabla calls, and the result is returned as an
        ''' array.
        ''' </summary>
        Public Function Relaciones() As IEnumerable(Of Relacion)
            Dim l As New List(Of Relacion)

            For Each r As Relacion In Catalogo.Relaciones
                If r.HaSidoBorrado() = False Then
                    If ContieneTabla(r.Tabla1) And ContieneTabla(r.Tabla2) Then l.Add(r)
                End If
            Next

            Return l.ToArray
        End Function


    End Class
End Namespace
