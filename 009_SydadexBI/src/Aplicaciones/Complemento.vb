' Wraps one row of the add-in table as an element that belongs to a Complementos parent and links
' to a catalog and to a library in that catalog. Icon bytes live in the row and become a new
' Bitmap on each read. For element display they are scaled to 16x16, with a shared built-in image
' as the fallback. Ejecutar checks that a library, a method name and a valid library assembly are
' all present, then hands the method name to the library to run. Setting Libreria writes both the
' library id and the catalog id, and the Libreria getter needs both to find the library again.
Imports System.IO
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Catalogos
Imports Sydadex.Framework.General
Imports System.Text
Imports System.Drawing

Namespace Aplicaciones


    <AttMetaClase(TiposBase.Complemento, TiposBase.Complementos)> _
    Public NotInheritable Class Complemento
        Inherits ClaseBase
        ''' <summary>
        ''' Cache for the built-in default icon, filled on the first call to IcoComplemento and then
        ''' shared by every instance.
        ''' </summary>
        Private Shared _IcoComplemento As Bitmap

        Public Sub New(ByVal padre As Complementos, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub


#Region "Propiedades"
        ''' <summary>
        ''' Resolution needs both stored ids: the catalog is looked up first, then its Librerias are
        ''' searched for the stored library id. A null catalog id, a null library id, or no matching
        ''' library in that catalog all give Nothing.
        ''' </summary>
        Public Property Libreria As Libreria
            Get
                ' Both operands of Or are evaluated, so ComplementoRow is read even when there is
                ' no catalog.
                If Me.Catalogo Is Nothing Or Me.ComplementoRow.IsID_LIBRERIANull Then Return Nothing
                Return Me.Catalogo.Librerias.Where(Function(e) e.Id = Me.ComplementoRow.ID_LIBRERIA).FirstOrDefault
            End Get
            Set(ByVal value As Libreria)
                ' The library id is written first and the catalog is then taken from the library,
                ' so a later read searches that same catalog; assigning Nothing clears the catalog
                ' id as well.
                Me.MiLibreria = value
                If value Is Nothing Then
                    Catalogo = Nothing
                Else
                    Me.Catalogo = value.Catalogo
                End If
            End Set
        End Property

        Public Overloads Property Icono As Bitmap
            Get
                If Me.ComplementoRow.IsICONONull Then Return Nothing
                ' Each read decodes the stored bytes into a new Bitmap, so every call returns a
                ' different object. The stream is left open, as the Bitmap needs it for its whole life.
                Return New Bitmap(New MemoryStream(Me.ComplementoRow.ICONO))
            End Get
            Set(ByVal value As Bitmap)
                ' Nothing clears the column; the icon display is refreshed below in both branches.
                If value Is Nothing Then
                    Me.ComplementoRow.SetICONONull()
                Else
                    Using ms As New MemoryStream
                        Try
                            ' Saves in the image's own RawFormat, so the stored bytes keep the
                            ' original encoding. An image made in memory has no encoder for its
                            ' RawFormat, so it is saved as PNG.
                            Dim formato As System.Drawing.Imaging.ImageFormat = value.RawFormat
                            If formato.Guid = System.Drawing.Imaging.ImageFormat.MemoryBmp.Guid Then formato = System.Drawing.Imaging.ImageFormat.Png
                            value.Save(ms, formato)
                            Me.ComplementoRow.ICONO = ms.ToArray
                        Catch ex As System.Exception
                            BoxBI.Mensaje(SydadexMensaje.Critico(ex.Message))
                            Me.ComplementoRow.SetICONONull()
                        End Try
                    End Using
                End If
                ' Runs after every assignment, including a failed save, so the displayed icon
                ' follows what the row now holds.
                Me.ActualizarIcono()
            End Set
        End Property
        ''' <summary>
        ''' Returns a 16x16 copy of the stored icon, or the base element icon when no icon is
        ''' stored.
        ''' </summary>
        Public Overrides Function IconoElemento() As Bitmap
            Dim ico As Bitmap = Icono
            If ico Is Nothing Then Return MyBase.IconoElemento
            ' The full-size bitmap decoded by Icono is disposed here, and the caller receives only
            ' the scaled copy.
            Using ico
                Return New Bitmap(ico, 16, 16)
            End Using
        End Function
#End Region
#Region "Ejecución"
        ''' <summary>
        ''' Checks run in this order and stop at the first failure with a critical message, so a
        ''' missing library is reported before a missing method or a bad assembly.
        ''' </summary>
        Public Sub Ejecutar()
            If Me.Libreria Is Nothing Then
                MostrarErrorComplementoInvalido("El complemento no está asociado a ninguna librería.")
                Return
            End If
            ' In Visual Basic, = treats Nothing as equal to String.Empty, so an empty method name
            ' and a Nothing method name both stop here.
            If Me.Metodo = String.Empty Then
                MostrarErrorComplementoInvalido("El complemento no está asociado con ninguna acción.")
                Return
            End If
            If Not Me.Libreria.TieneAssemblyValido Then
                MostrarErrorComplementoInvalido("La librería de este complemento no está correctamente definido.")
                Return
            End If
            Me.Libreria.Ejecutar(Metodo)
        End Sub
        ''' <summary>
        ''' Builds a three-part message: a fixed heading, a blank line, then the specific reason
        ''' passed in.
        ''' </summary>
        Private Shared Sub MostrarErrorComplementoInvalido(ByVal mensaje As String)
            Dim sb As New StringBuilder
            sb.AppendLine("No es posible ejecutar esta acción.")
            sb.AppendLine()
            sb.AppendLine(mensaje)
            BoxBI.MensajeCritico(sb.ToString)
        End Sub
#End Region

#Region "Relaciones Padre"
        ''' <summary>
        ''' The constructor only accepts a Complementos parent, which this cast relies on;
        ''' Aplicacion is reached through it.
        ''' </summary>
        Public Function Complementos() As Complementos
            Return DirectCast(Me.Padre, Complementos)
        End Function
        Public Function Aplicacion() As Aplicacion
            Return Me.Complementos.Aplicacion
        End Function
#End Region

#Region "Relaciones Primos"
        ''' <summary>
        ''' Finds the catalog by its stored id in the catalogs table through BuscarPrimo; setting it
        ''' stores only the id, or null for Nothing.
        ''' </summary>
        Public Property Catalogo As Sydadex.BI.Catalogos.Catalogo
            Get
                If Not ComplementoRow.IsID_CATALOGONull Then
                    Return DirectCast(Me.BuscarPrimo(Me.ComplementoRow.ID_CATALOGO, Me.Repo.Ds.BI_CATALOGOS), Catalogos.Catalogo)
                End If
                Return Nothing
            End Get
            Set(ByVal value As Sydadex.BI.Catalogos.Catalogo)
                If value Is Nothing Then
                    Me.ComplementoRow.SetID_CATALOGONull()
                Else
                    Me.ComplementoRow.ID_CATALOGO = value.Id
                End If
            End Set
        End Property
        ''' <summary>
        ''' Same pattern for the library id. It is private, so callers go through Libreria, which
        ''' keeps the catalog id in step.
        ''' </summary>
        Private Property MiLibreria As Sydadex.BI.Catalogos.Libreria
            Get
                If Not ComplementoRow.IsID_LIBRERIANull Then
                    Return DirectCast(Me.BuscarPrimo(Me.ComplementoRow.ID_LIBRERIA, Me.Repo.Ds.BI_LIBRERIAS), Catalogos.Libreria)
                End If
                Return Nothing
            End Get
            Set(ByVal value As Sydadex.BI.Catalogos.Libreria)
                If value Is Nothing Then
                    Me.ComplementoRow.SetID_LIBRERIANull()
                Else
                    Me.ComplementoRow.ID_LIBRERIA = value.Id
                End If
            End Set
        End Property
#End Region

#Region "Fila"
        ''' <summary>
        ''' Typed view of the underlying DataRow; every property of this class reads and writes
        ''' through it.
        ''' </summary>
        Friend Function ComplementoRow() As dsBingo.BI_COMPLEMENTOSRow
            Return DirectCast(DataRow, dsBingo.BI_COMPLEMENTOSRow)
        End Function
        Public Property Metodo As String
            Get
                Return Me.ComplementoRow.METODO
            End Get
            Set(ByVal value As String)
                Me.ComplementoRow.METODO = value
            End Set
        End Property
#End Region

#Region "Piezas Visual"
        Public Overrides Function IconoPredeterminado() As Bitmap
            Return IcoComplemento()
        End Function
        ''' <summary>
        ''' Decodes the embedded Base64 image once and caches it, so every caller gets the same
        ''' Bitmap instance and disposing it would affect all of them.
        ''' </summary>
        Public Shared Function IcoComplemento() As Bitmap
            If _IcoComplemento Is Nothing Then
                Dim s = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBEaSAxOCBGZWIgMjAwMyAyMjoyOTo1NyArMDEwMMQIvJgAAAAHdElNRQfTAhoVNinMWUg4AAACHElEQVQ4T63SXUiTYRQH8LOSPgbt3YcEEbsxUkzTtQ2tRlkYUQlmNbTQ4cxsfmxjc9NqOXOVa5mJbEI0iKKLvCmQTJdTjKU4tWlDh00huklKuhpNdlP+e9ntRBb1XJ/zO3/Oc4j+26skfcat9AjVUIA0pPhrlzHyV+a+zaD341NI7u//zSJuaiZh0lCqKTXyKvQCXWN30THeguqXSnAbt32n61SRFCJoFESezfagdcQA49tKNHiU0HiLkOMSr5GZhukO7d0QEpr4P3um29HkvYzawRJU9B/DhdcHcG5wH4rfZEDUzo2xaVrpNm1dF+JfY6Kd/hvQe8tQ5TmB0gEZigfSofRmotyXjZppGU727QFZ6RPLSBMQgYUXdUwaUD98FqohBc4PZeLiaBZUYzmonpJAMyOFbj4fTWEFUto2LSQCViZqn9KibvQMVCN5uPQuC1X+XFwNyFAfzIM+dBjmxQJYvxSCY9scSgCEbUz0XqAODb7TUPvkUE9IUDsrh3buIMzhAti+noLyfS44Ds4CdZAkARDZmdUHQS0ME0W44s+PT9bNH4LlcyFMS8ex+wlvlRx0k72OLesuUeRgYt0hI5o/lEAXOBqf3MLGPeJJW6OH5KHnlLbhN+7sEsTcYQtswXLYFtlFTkqx3ZmyTI+pNKlD2tHJXelfdsK1pEV2r/gXdZOTHhEvqeZ4kZ3UYveuH2zccXKRPPnGf6z8A8I+9y4Oi080AAAAAElFTkSuQmCC"
                Using ms As New MemoryStream(Convert.FromBase64String(s))
                    ' The decoded image is copied into a new Bitmap so that it no longer depends
                    ' on the stream the Using block closes.
                    _IcoComplemento = New Bitmap(System.Drawing.Image.FromStream(ms))
                End Using
            End If
            Return _IcoComplemento
        End Function
#End Region

    End Class

End Namespace
