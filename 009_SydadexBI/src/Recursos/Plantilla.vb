' Represents one node of the template tree: either a folder that groups further templates, or a
' template leaf that carries a presentation type and its own property set. Field values are read
' and written directly on the underlying BI_PLANTILLAS row, so changes land in the repository's
' dataset. The constructor picks the node's shape from ES_GRUPO: folders load their children from
' the same table, and leaves get a Propiedades object. Creating new folders and templates is
' delegated to the owning Plantillas collection. Icons come from embedded Base64 images that are
' decoded once and cached in shared fields.
Imports System.Drawing
Imports System.IO
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService


Namespace Recursos
    <AttMetaClase(TiposBase.Plantilla, TiposBase.Plantillas)>
    Public NotInheritable Class Plantilla
        Inherits ClaseBase

        ''' <summary>
        ''' One cache field per icon, shared by all Plantilla instances; each stays Nothing until
        ''' its matching Ico function is first called.
        ''' </summary>
        Private Shared _IcoPlantillaMedidor16 As Bitmap
        Private Shared _IcoPlantillaArbol16 As Bitmap
        Private Shared _IcoPlantillaGColumnas16 As Bitmap
        Private Shared _IcoPlantillaTabla16 As Bitmap
        Private Shared _IcoPlantillaTexto16 As Bitmap

        Public Function Plantillas() As Plantillas
            ' Walks up the ancestor chain to the Plantillas node, which owns row creation for this
            ' whole tree.
            Return Ascendiente(TiposBase.Plantillas)
        End Function

        Public Function TipoPadre() As TiposBase
            Return Me.Padre.Tipo
        End Function

        Public Function PlantillaPadre() As Plantilla
            ' Returns the parent only when it is itself a template node, which in practice is a
            ' folder; a template placed directly under the Plantillas collection yields Nothing.
            If Me.Padre.Tipo = TiposBase.Plantilla Then
                Return Me.Padre
            End If

            Return Nothing
        End Function

        Public Function SubPlantillas() As IEnumerable(Of Plantilla)
            ' Builds a new list on every call from the direct children whose Tipo is Plantilla, so
            ' later changes to the children do not show up in a list already returned.
            Dim lista As New List(Of Plantilla)

            For Each u As ClaseBase In Hijos()
                If u.Tipo = TiposBase.Plantilla Then lista.Add(u)
            Next

            Return lista
        End Function

#Region "SubClases"
        ''' <summary>
        ''' Typed view of the DataRow this node was built from; the properties below read and write
        ''' its columns directly.
        ''' </summary>
        Friend Function PlantillaRow() As dsBingo.BI_PLANTILLASRow
            Return DataRow()
        End Function

        Public Property TipoElemento() As String
            Get
                Return PlantillaRow.TIPO_ELEMENTO
            End Get
            Set(value As String)
                PlantillaRow.TIPO_ELEMENTO = value
            End Set
        End Property

        ''' <summary>
        ''' Backs EsCarpeta, which the constructor reads, so the ES_GRUPO value in the row decides
        ''' at construction whether the node loads children or gets Propiedades.
        ''' </summary>
        Private Property MiEsGrupo() As Boolean
            Get
                Return PlantillaRow.ES_GRUPO
            End Get
            Set(ByVal value As Boolean)
                PlantillaRow.ES_GRUPO = value
            End Set
        End Property
#End Region

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            ' Children are built as Plantilla objects too, which lets folders nest to any depth.
            Return New Plantilla(Me, dr)
        End Function

        Public Overrides Function IconoPredeterminado() As Bitmap
            ' Leaves always fall back to the Medidor icon here; IconoElemento chooses an icon by
            ' presentation type instead.
            If EsCarpeta Then Return MyBase.IconoPredeterminado

            Return IcoPlantillaMedidor16()
        End Function

        ''' <summary>
        ''' Decodes the embedded image on first use and keeps it in the shared field, so every later
        ''' call returns the same Bitmap object; the other Ico functions below follow the same
        ''' pattern, each with its own field.
        ''' </summary>
        Public Shared Function IcoPlantillaMedidor16() As Bitmap
            If _IcoPlantillaMedidor16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAACAAAAAgCAYAAABzenr0AAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAATBJREFUWEfVlosOwyAIRf10/9yJFYMUBGe1W5Omcxrv4YKPEP7ySSlR7hhj194f0+sANUSI/Hz0O/3Nzu6LiKXtHkcdIFmKVgNge0JIMUSoxu5vKy3DlGEn/eLvTgWcyuL43vpqbXAxC664wiFw8puY4AAfQwWnilWKWouWRi+NcUUtbSo4MfRxi2fbUxAtBTXHIKZBzMC5UkCt53ZKYhYAncPlglbxWjpmAMw9xhKXICwAbXmKm6kXgNbEawAIgZHMrAq1GKXqH01cxAcrRNsfngWoFlgO8NWwXAPlEPryMR2w5l0VXwJYEcd9wHUcl8FkK8a25Y52ZLcT9fjl1Xt9u9b1VVgnv40vy1bhs98OACAoyIm2CIDCGsCT/S4ALvhk+3cAYsx3/Bde7yrdOu4DYtOLibCKwdQAAAAASUVORK5CYII="
                ' Reads the Base64 bytes as an image and copies it into a new Bitmap, so the
                ' cached image no longer depends on the MemoryStream that the Using block
                ' disposes.
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    _IcoPlantillaMedidor16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If

            Return _IcoPlantillaMedidor16
        End Function

        Public Shared Function IcoPlantillaArbol16() As Bitmap
            If _IcoPlantillaArbol16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAFFJREFUOE9jYKAe2P+fgQEdk2T6/v//9VXhGGIYSYAKBlDoBZhzSXY6uj+xGUBSAGOLCZLCB7sLSIghqniBpPgffIGIzfkkxQJ2A6iUSjENBwC/CotV22/9+wAAAABJRU5ErkJgggAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    _IcoPlantillaArbol16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If

            Return _IcoPlantillaArbol16
        End Function

        Public Shared Function IcoPlantillaGColumnas16() As Bitmap
            If _IcoPlantillaGColumnas16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAABYAAAATCAYAAACUef2IAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAC9JREFUOE9jYBgFgzAE/v9nYEDGVHPiqMHwoKQwKNBiCMiFgVGDR25QUC2jjhoEAMT8h3lcZeBhAAAAAElFTkSuQmCCAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA=="
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    _IcoPlantillaGColumnas16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If

            Return _IcoPlantillaGColumnas16
        End Function

        Public Shared Function IcoPlantillaTabla16() As Bitmap
            If _IcoPlantillaTabla16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAM1JREFUOE+tky0SwjAQhXskjsExOEqPEImMRK5ErkRGIiORK3HLvvwM0ITO0CYzb6Zr3vv2JZ2mEYdDVL5lEYesa1APEb91sW+TM33lwuDzzGduZnmqQlFUD8fTwsCSkQRn51lnR6tz1+AngaWCSCw5PrIaA+y8iwAGDUHZGckgQDKqClZCS1Da3twBrmtJUBtHMgiQzndJagg87ewABaZT9q47170xp/QgSqYOQX5t2zuwB5ReGu66tF4bR3IiKOl9AjMA1j8a8Q+O8XgBjtwMBKAmK7EAAAAASUVORK5CYII="
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    _IcoPlantillaTabla16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If

            Return _IcoPlantillaTabla16
        End Function

        Public Shared Function IcoPlantillaTexto16() As Bitmap
            If _IcoPlantillaTexto16 Is Nothing Then
                Dim s As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAASdJREFUOE/Nk6GSwzAMRPNJ9wmFBwMPGhYaFhoW+hMMCw0LDQ8GFhoWGh7T6cltmraZ4GpmJ60j7a4lZRg+IpyPAkawDx2uY/fjO8aOr29nCDHJbJ7izfgTaaB11KtILtODAOW1SClLVCyLyfMhSj4vCdTyWpDofJiVmypvEtRrk3TKMl2qJeZcrB9mXYuxTrhDkPTkQJvVNMsfooSjNtL5JwJc0KdSOjH/U15e4UaAcq3NVIl0UgdKxjMckwkQvE/qbp4CYxLtci49cdx3BzQRtarCMUHWiY30lYC7o0AfKCKYtePsorZV9T5uBHH1cKALks/FFoak3eiMBLA8nOGslCbTr1jeG8HqHDcO49IBNlkMtsvAbwWjotvc16BFgGJ68hHf4fAPt1IJbWPr4WsAAAAASUVORK5CYII="
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    _IcoPlantillaTexto16 = New Bitmap(Image.FromStream(ms))
                End Using
            End If

            Return _IcoPlantillaTexto16
        End Function

#Region "Subplantillas"
        ''' <summary>
        ''' Set only for non-folder templates and left as Nothing for folders, so callers need to
        ''' check EsCarpeta before using Propiedades.
        ''' </summary>
        Private WithEvents _Propiedades As Propiedades

        Public Property Propiedades() As Propiedades
            Get
                Return _Propiedades
            End Get
            Set(ByVal value As Propiedades)
                _Propiedades = value
            End Set
        End Property
#End Region
#Region "Acciones"
        Function NuevaCarpeta() As Plantilla
            ' Delegates to the ancestor Plantillas and passes Me as the parent, so the new row
            ' gets ID_PLANTILLA_PADRE set to this node's Id.
            Return Me.Plantillas.NuevaCarpeta(Me)
        End Function

        Function NuevaPlantilla(tipoPresentacion As TiposPresentacion) As Plantilla
            Return Me.Plantillas.NuevaPlantilla(Me, tipoPresentacion)
        End Function
#End Region

        Public Sub New(padre As ClaseBase, dr As DataRow)
            ' The base constructor runs first, so the row is in place before EsCarpeta reads
            ' ES_GRUPO from it.
            MyBase.New(padre, dr)
            If EsCarpeta Then
                DefineHijos(Repo.Ds.BI_PLANTILLAS)
            Else
                _Propiedades = New Propiedades(Me)
            End If

            ' Runs after the folder/leaf branch, once the node's shape is settled.
            ActualizarIcono()
        End Sub

        ''' <summary>
        ''' Depth-first search in child order: a folder is searched recursively before its later
        ''' siblings, and the first leaf whose TipoPresentacion equals t wins. With children [folder
        ''' F holding Tabla T1, Tabla T2], searching for Tabla returns T1. If no leaf matches, the
        ''' result is Nothing.
        ''' </summary>
        Function BuscarPlantilla(t As TiposPresentacion) As Plantilla
            Dim p As Plantilla = Nothing

            For Each e As Plantilla In Me.Hijos
                If e.EsCarpeta Then
                    p = e.BuscarPlantilla(t)
                ElseIf e.TipoPresentacion = t Then
                    p = e
                End If

                ' Stops at the first hit; until then p is still Nothing, so a folder search that
                ' found nothing, or a leaf that did not match, lets the loop go on.
                If p IsNot Nothing Then Exit For
            Next

            Return p
        End Function

        Function TipoPresentacion() As TiposPresentacion
            Try
                ' Parses the TIPO_ELEMENTO text as an enum name. Any failure yields Tabla, for
                ' example the empty string that Plantillas.NuevaPlantilla stores for folders, or
                ' an unknown name.
                Return [Enum].Parse(GetType(TiposPresentacion), PlantillaRow.TIPO_ELEMENTO)
            Catch ex As Exception
                Return TiposPresentacion.Tabla
            End Try
        End Function

        Public Overrides ReadOnly Property EsCarpeta() As Boolean
            Get
                Return MiEsGrupo
            End Get
        End Property

        Public Overrides Function IconoElemento() As Bitmap
            If EsCarpeta Then Return MyBase.IconoPredeterminado()

            ' Grafico is handled before the Select. Any presentation type not matched here or
            ' below falls through to the base default icon.
            If TipoPresentacion() = TiposPresentacion.Grafico Then Return IcoPlantillaGColumnas16()

            Select Case TipoPresentacion()
                Case TiposPresentacion.Arbol
                    Return IcoPlantillaArbol16()
                Case TiposPresentacion.Medidor
                    Return IcoPlantillaMedidor16()
                Case TiposPresentacion.Tabla
                    Return IcoPlantillaTabla16()
            End Select

            Return MyBase.IconoPredeterminado()
        End Function
    End Class
End Namespace
