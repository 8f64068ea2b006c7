' Wraps a BI_APLICACIONES data row as an application node and exposes its columns as typed
' properties, alongside a Complementos node that manages the application's add-in rows. The
' constructor passes the row to ClaseBase and then builds five child collections, each receiving
' this instance as its parent. Reference properties store only ids in the row and resolve the
' objects on each read, either through BuscarPrimo against a repository table or, for the
' catalogue, through BuscarCatalogo. The active catalogue is also held in a WithEvents field, so
' deletion or server changes on it become this class's CatalogoCambiado event. Complementos stamps
' new add-in rows with the application's id and current catalogue id, so an application needs a
' catalogue before an add-in is added.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService.dsBingo
Imports Sydadex.BI.Core.DescripcionAtributos
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Repositorio
Namespace Aplicaciones
<AttMetaClase(TiposBase.Aplicacion, TiposBase.Aplicaciones)>
Public NotInheritable Class Aplicacion
    Inherits ClaseBase

    Public Shared ReadOnly TB As TiposBase = TiposBase.Aplicacion

    ''' <summary>
    ''' Runs the base constructor first so the data row is attached before the child collections are
    ''' built. Each collection gets Me as its parent, and Complementos reads the application back
    ''' through that parent when it creates rows.
    ''' </summary>
    Public Sub New(padre As Object, dr As DataRow)
        MyBase.New(padre, dr)
        _Permisos = New Permisos(Me)
        _Informes = New Informes(Me)
        _Plantillas = New Plantillas(Me)
        _Catalogos = New Catalogos.Catalogos(Me)
        _Complementos = New Complementos(Me)
    End Sub

    ''' <summary>
    ''' Supplies the permission set to ClaseBase. It is the object built in the constructor unless
    ''' the Permisos property is later reassigned.
    ''' </summary>
    Protected Overrides Function PermisosDefinidos() As Permisos
        Return _Permisos
    End Function
    ''' <summary>
    ''' The element icon is the shared IcoIndex image, while IconoPredeterminado returns
    ''' IcoAplicacion16.
    ''' </summary>
    Public Overrides Function IconoElemento() As Bitmap
        Return IcoIndex()
    End Function

    ''' <summary>
    ''' Searches the repository-wide catalogues first and falls back to this application's own
    ''' Catalogos collection, so a repository catalogue wins when both hold the same id. Returns
    ''' Nothing when neither has it.
    ''' </summary>
    Public Function BuscarCatalogo(idCat As Integer) As Catalogos.Catalogo
        Dim cat = Repo.Catalogos.BuscaCatalogo(idCat)
        If cat Is Nothing Then cat = _Catalogos.BuscaCatalogo(idCat)
        Return cat
    End Function

    ''' <summary>
    ''' Assigned through the Catalogo setter and whenever the getter resolves the stored id. Reassigning a WithEvents field unhooks the
    ''' previous catalogue's handlers, so events are only heard from the catalogue set last.
    ''' </summary>
    Dim WithEvents CatalogoActual As Catalogos.Catalogo
    ''' <summary>
    ''' Raised by the Catalogo setter on every assignment, including Nothing and a repeat of the
    ''' same value. Also re-raised when the current catalogue reports a server change.
    ''' </summary>
    Public Event CatalogoCambiado As EventHandler


    ''' <summary>
    ''' Only the id is persisted, in ID_CATALOGO, and the object is resolved again on each read.
    ''' </summary>
    Public Property Catalogo As Catalogos.Catalogo
        Set(ByVal value As Catalogos.Catalogo)
            ' Assigning Nothing clears the column instead of storing an id, so the getter then
            ' reports no catalogue.
            If value Is Nothing Then
                AplicacionRow.SetID_CATALOGONull()
            Else
                AplicacionRow.ID_CATALOGO = value.Id()
            End If
            CatalogoActual = value

            RaiseEvent CatalogoCambiado(Me, EventArgs.Empty)
        End Set
        Get
            ' Each read re-resolves the stored id and rehooks CatalogoActual only when the
            ' resolved object differs, so events follow the catalogue the row currently references
            ' even if the column was changed without the setter. If the id no longer resolves,
            ' CatalogoActual becomes Nothing and the getter returns Nothing even though the column
            ' is still set.
            If Not AplicacionRow.IsID_CATALOGONull Then
                Dim cat = Me.BuscarCatalogo(AplicacionRow.ID_CATALOGO)
                If cat IsNot CatalogoActual Then CatalogoActual = cat
                Return cat
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Before the referenced catalogue is deleted, going through the setter clears the stored id
    ''' and raises CatalogoCambiado. Setting the field to Nothing also unhooks these handlers.
    ''' </summary>
    Private Sub CatalogoActual_AntesDeEliminarElemento() Handles CatalogoActual.AntesDeEliminarElemento
        Catalogo = Nothing
    End Sub

    ''' <summary>
    ''' Server changes on the catalogue are passed on as a catalogue change of this application,
    ''' without touching the stored id.
    ''' </summary>
    Private Sub CatalogoActual_ServidorCambiado() Handles CatalogoActual.ServidorCambiado
        RaiseEvent CatalogoCambiado(Me, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' An entry is Nothing for any reference whose id column is null, so code that enumerates this
    ''' list must allow for null items.
    ''' </summary>
    Public Overrides Function Relacionados() As IEnumerable(Of ClaseBase)
        Return New List(Of ClaseBase) From {Catalogo, PlantillaTabla, PlantillaGrafico, PlantillaMedidor}
    End Function

    ''' <summary>
    ''' Prefers the first non-folder report directly under Informes, then searches the whole report
    ''' tree. Returns Nothing when there are no reports or every report is a folder.
    ''' </summary>
    Public Function InformePredeterminado() As Informe
        Dim info = Informes.SubInformes.FirstOrDefault(Function(i) Not i.EsCarpeta)
        If info Is Nothing Then Return Informes.TodosLosInformes().FirstOrDefault(Function(i) Not i.EsCarpeta)
        Return info
    End Function

    ''' <summary>
    ''' Public entry point to the protected TablasPosponibles, so outside code gets the same table
    ''' names the base class sees.
    ''' </summary>
    Public Function TestTablasPosponibles() As IEnumerable(Of String)
        Return Me.TablasPosponibles()
    End Function

    ''' <summary>
    ''' A stored Ninguno defers to the repository-wide palette. The PaletaColores getter maps
    ''' unrecognised text to Azul, so this fallback applies only when the row holds exactly the text
    ''' Ninguno.
    ''' </summary>
    Public Function PaletaColoresEfectiva() As TipoPaletasColores
        If PaletaColores = TipoPaletasColores.Ninguno Then Return Repo.PaletaColores
        Return PaletaColores
    End Function

#Region "propiedades"

    Private _Permisos As Permisos
    Private _Informes As Informes
    Private _Plantillas As Plantillas
    Private _Catalogos As Catalogos.Catalogos
    Private _Complementos As Complementos
    ''' <summary>
    ''' These collection properties are plain settable fields. A replacement object is not rebuilt
    ''' against this instance, and PermisosDefinidos and InformePredeterminado read whichever object
    ''' was assigned last.
    ''' </summary>
    Public Property Permisos As Permisos
        Get
            Return _Permisos
        End Get
        Set(value As Permisos)
            _Permisos = value
        End Set
    End Property
    Public Property Informes As Informes
        Get
            Return _Informes
        End Get
        Set(value As Informes)
            _Informes = value
        End Set
    End Property
    Public Property Plantillas As Plantillas
        Get
            Return _Plantillas
        End Get
        Set(value As Plantillas)
            _Plantillas = value
        End Set
    End Property
    Public Property Catalogos As Catalogos.Catalogos
        Get
            Return _Catalogos
        End Get
        Set(value As Catalogos.Catalogos)
            _Catalogos = value
        End Set
    End Property


    Public Property Complementos As Complementos
        Get
            Return _Complementos
        End Get
        Set(value As Complementos)
            _Complementos = value
        End Set
    End Property


    ''' <summary>
    ''' Like the other template and owner references, the getter resolves the stored id with
    ''' BuscarPrimo against BI_PLANTILLAS on every read. The setter stores only value.Id, or nulls
    ''' the column when given Nothing.
    ''' </summary>
    Public Property PlantillaGrafico As Plantilla
        Get
            If Not AplicacionRow.IsID_PLANTILLA_GRAFICONull Then
                Return BuscarPrimo(AplicacionRow.ID_PLANTILLA_GRAFICO, Repo.Ds.BI_PLANTILLAS)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Plantilla)
            If value Is Nothing Then
                AplicacionRow.SetID_PLANTILLA_GRAFICONull()
            Else
                AplicacionRow.ID_PLANTILLA_GRAFICO = value.Id
            End If
        End Set
    End Property

    Public Property PlantillaMedidor As Plantilla
        Get
            If Not AplicacionRow.IsID_PLANTILLA_MEDIDORNull Then
                Return BuscarPrimo(AplicacionRow.ID_PLANTILLA_MEDIDOR, Repo.Ds.BI_PLANTILLAS)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Plantilla)
            If value Is Nothing Then
                AplicacionRow.SetID_PLANTILLA_MEDIDORNull()
            Else
                AplicacionRow.ID_PLANTILLA_MEDIDOR = value.Id
            End If
        End Set
    End Property

    Public Property PlantillaTabla As Plantilla
        Get
            If Not AplicacionRow.IsID_PLANTILLA_TABLANull Then
                Return BuscarPrimo(AplicacionRow.ID_PLANTILLA_TABLA, Repo.Ds.BI_PLANTILLAS)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Plantilla)
            If value Is Nothing Then
                AplicacionRow.SetID_PLANTILLA_TABLANull()
            Else
                AplicacionRow.ID_PLANTILLA_TABLA = value.Id
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same id-only pattern as the templates, resolved against BI_USUARIOS.
    ''' </summary>
    Public Property Propietario As Usuario
        Get
            If Not AplicacionRow.IsID_PROPIETARIONull Then
                Return BuscarPrimo(AplicacionRow.ID_PROPIETARIO, Repo.Ds.BI_USUARIOS)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Usuario)
            If value Is Nothing Then
                AplicacionRow.SetID_PROPIETARIONull()
            Else
                AplicacionRow.ID_PROPIETARIO = value.Id
            End If
        End Set
    End Property

    ''' <summary>
    ''' Typed view of the base DataRow that every column-backed property goes through, so the base
    ''' row must be a BI_APLICACIONESRow.
    ''' </summary>
    Friend Function AplicacionRow() As dsBingo.BI_APLICACIONESRow
        Return DataRow()
    End Function


    ''' <summary>
    ''' A null column returns Nothing, which for Date is Date.MinValue, so callers cannot tell an
    ''' unset date from that value. FechaModificacion behaves the same way.
    ''' </summary>
    Public Property FechaCreacion As Date
        Get
            If AplicacionRow.IsFECHA_CREACIONNull() Then Return Nothing
            Return AplicacionRow().FECHA_CREACION
        End Get
        Set(ByVal value As Date)
            AplicacionRow.FECHA_CREACION = value
        End Set
    End Property


    Public Property FechaModificacion As Date
        Get
            If AplicacionRow.IsFECHA_MODIFICACIONNull() Then Return Nothing
            Return AplicacionRow().FECHA_MODIFICACION
        End Get
        Set(ByVal value As Date)
            AplicacionRow.FECHA_MODIFICACION = value
        End Set
    End Property
    ''' <summary>
    ''' Timeout and the limits below pass straight through to their columns with no range checks.
    ''' Any value, including zero or a negative number, is stored as given.
    ''' </summary>
    Public Property Timeout As Integer
        Get
            Return AplicacionRow.TIMEOUT
        End Get
        Set(ByVal value As Integer)
            AplicacionRow.TIMEOUT = value
        End Set
    End Property

    Public Property MaxNumRegistros As Integer
        Get
            Return AplicacionRow.MAX_NUM_REGISTROS
        End Get
        Set(ByVal value As Integer)
            AplicacionRow.MAX_NUM_REGISTROS = value
        End Set
    End Property

    Public Property MaxConcurrentes As Integer
        Get
            Return AplicacionRow.MAX_CONCURRENTES
        End Get
        Set(ByVal value As Integer)
            AplicacionRow.MAX_CONCURRENTES = value
        End Set
    End Property

    ''' <summary>
    ''' The enum is stored as its name text. Text that is not a member name falls back to
    ''' OmitirPestanaUnica instead of throwing. The name match is case-sensitive, so text with
    ''' different casing also takes the fallback.
    ''' </summary>
    Public Property TipoCabeceras As TiposCabecera
        Get
            Dim t = GetType(TiposCabecera)
            If [Enum].GetNames(t).Contains(AplicacionRow.TIPO_CABECERAS) Then
                Return [Enum].Parse(t, AplicacionRow.TIPO_CABECERAS)
            Else
                Return TiposCabecera.OmitirPestanaUnica
            End If
        End Get
        Set(ByVal value As TiposCabecera)
            ' For a defined member, value.ToString gives the member name, which the getter can
            ' read back. An undefined numeric value is written as digits and therefore reads back
            ' as the fallback.
            AplicacionRow.TIPO_CABECERAS = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Uses the same name-text storage as TipoCabeceras, with Azul as the fallback for unrecognised
    ''' text.
    ''' </summary>
    Public Property PaletaColores As TipoPaletasColores
        Get
            Dim t = GetType(TipoPaletasColores)
            If [Enum].GetNames(t).Contains(AplicacionRow.PALETA_COLORES) Then
                Return [Enum].Parse(t, AplicacionRow.PALETA_COLORES)
            Else
                Return TipoPaletasColores.Azul
            End If
        End Get
        Set(ByVal value As TipoPaletasColores)
            AplicacionRow.PALETA_COLORES = value.ToString
        End Set
    End Property

    Public Property MostrarDatainput As Boolean
        Get
            Return AplicacionRow.MOSTRAR_DATAINPUT
        End Get
        Set(ByVal value As Boolean)
            AplicacionRow.MOSTRAR_DATAINPUT = value
        End Set
    End Property

    Public Property PreguntarOrigenDatos As Boolean
        Get
            Return AplicacionRow.PREGUNTAR_ORIGEN_DATOS
        End Get
        Set(ByVal value As Boolean)
            AplicacionRow.PREGUNTAR_ORIGEN_DATOS = value
        End Set
    End Property

    Public Overrides Function IconoPredeterminado() As Bitmap
        Return IcoAplicacion16()
    End Function

    ''' <summary>
    ''' Decodes the embedded base64 image on the first call and caches it in a shared field, so
    ''' every instance and every later call get the same Bitmap object. Wrapping Image.FromStream in
    ''' a new Bitmap copies the pixels, which lets the Using block dispose the MemoryStream while
    ''' the cached bitmap stays usable.
    ''' </summary>
    Public Shared Function IcoAplicacion16() As Bitmap
        If _IcoAplicacion16 Is Nothing Then
            Dim b64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAAgY0hSTQAAeiYAAICEAAD6AAAAgOgAAHUwAADqYAAAOpgAABdwnLpRPAAAAWBJREFUOE99k7FxwzAMRekZNEFm0CLeQB21RApVGkF37Fw4e6hKY9XRFLqMgOCBBOVIPvsORx+F//HxAV7Cm19KSbZts4ymaULf95d3+fZtmibpuk5iCJLaVpYYZdGT/63eRT3HcbSoZPM8/welKPI5GLCGgu0OwpgJKWIk/FkIvRRNkAPBV/jYiSDQ70biBIOBM8Ex5HoVAkBuJQj5gDmrAuT9/nxnBSgxskJcAICtgJKhknMnUMdFltxnUSTcmRdBaMNae4qXBPRnClQ2igiqVoJqoqo5KvBkqjqBOlbHSHV69/7PCkqyGymLtlTvckVTogXMj5MHGIjr2ruNVMGu6nk6GI0K7nYTGZWy8tFAkJXJ+Cb67L0NVOyLBLiYlxWUxSpq3MSqROXXPWCV2ca6/2WhnJCxumRWGCC5vI3T4+IxJZXPo8mEu+sOGoZBHo/HGfzqqd5u9/r61nU9gf4ADl7lb9fKxbkAAAAASUVORK5CYII="
            Using ms As New IO.MemoryStream(System.Convert.FromBase64String(b64))
                _IcoAplicacion16 = New System.Drawing.Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoAplicacion16
    End Function

    ''' <summary>
    ''' Uses the same lazy decode-and-cache pattern as IcoAplicacion16, for the image returned by
    ''' IconoElemento.
    ''' </summary>
    Public Shared Function IcoIndex() As Bitmap
        If _IcoIndex Is Nothing Then
            Dim b64 As String = "iVBORw0KGgoAAAANSUhEUgAAABgAAAAYCAYAAADgdz34AAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBGciAxOSBEZXogMjAwMyAwMTozMDoyNiArMDEwMP2vNnYAAAAHdElNRQfTAhcXOB9sjvycAAAE+klEQVRIS9WVe0yTVxjGX+cWl5hlku0fk100mdnMsiW7Z3NGvEWHMnSgbF5wwIYiMnXqhpvo3OY0RtlgxBKgKQwKUqiA0BtSsNVarhtSLoVCobYyoNjKTVfmfHbO17XdzWQmS5Z9yZv2fG2f53l/7zn9iP7rKy0t7Z5/LUNZWdkLOTk5JyUSiayoqKiOra9mZGRY2Tqa3d/H6rhUKj1VV1c33WealZX1zwPk5eXtsFqt8F1dXV3Q6/Ww2+1wuVwwmUzIzMxEdnZ2U2VlpVWhUIyLRKIm1mVUfn5+PAtwsKKiIuGOHYvF4giLxeI36O3tRWtrq3+t0+kwOjrqX6vVahgMBjQ3N6O9vR1XrlxBQUGB7m8NSktL96anp+s7OzsFgWvXrgk/1Gq1mJqawsTEBLjB4OCg36CkpATXr1/HyMiIUPw90yivqamZ+RcTWaG0dsrjAWMPmUwGZojy8nIBkdFoRFVVFdgsBANuxlEyJHC73RgaGhJqeHgYxcXFt1mNMYNpAZMtbbF7j4u7rd1m8LbNZjPkcjnq6+uhVCrBhi2Y8iosLOQi0Gg0aGlpEZL7xJ1OJ27evIFcibj/jx1s0I89FV8KU4MO4kyRkJoPlKfkohybw+EQ0vJh+4on5h0NDAx466oDY24nYuJ3jtBSTZzfJCih0REpc2HW9nrEHsiA6owUZ8+UCMk5Gi7EDWw2G/r7rOiz9qCvp5uVGf2WDth62IAtrTDUNUF0+iIeXnYU9HqBzW8wI9bYnt4B7L90C0+nDGBmlBLbvszHya8OobpSDltXK3ramlk1wtRcD7XWwITOIyn9HMIPqPBMbAUopAy0mNUyVitYLcxr8xtM23zBmGkGko1T2G24hc01t/Fk6jAouhGPJOjweKIeQXF60KYLoEgD6B0jKKpB+Jze+x4U9wPoXXbv7RrQWhXojVJmkG8MzCGiWvPN5V+QdMGD+OqfsFHlQZjyZwRlekBf3wSdmAAdc4O+GAIdugra3wfaZwHt7gRtbwG9z4yiLjJzLShMwTqQM0R5VQGDsHOyZIMHidWTiFFPIqJ8EivkN/BYxjgTdoGOOEGfD4IOOkCf9IM+6gF9aAYlmkDxLD032My6W3cOFMpwcYPXvpMHDEJV2VtV44hWjGNd2RhWFY8huGAUc08xcZ768I9e8U9toI97QXu7Qbs6QDtaQVubQbH1oA3nQeEa0OqzbA4y0IJcScBgtSIlvMCJtcVuhBS6EJzrxktiF+aksuQcSbLdK55kDaDxpY9rYvwvefmvUXr5LzkNejUn7XcGlZ8FZziwJMeJBVlDeFE0jPnfDmH28QEvEs7cl5xz/6ANlHAZtI0NmKffqANFVAXwLJIyA8mRgMEqRdS8A214WTSAZ1PtmHfCjkeP2jHrMBPmvPlA93R5h+oT5+y5OGfPh8vT8626tIhvUdArkqSAQZRyOoWVyR7a1YS5x2yYfbgXDyZbcN++30Q5753t3qHyXcO5+3YOZ/+W2sueD1dInzdMC4uf/9MfHqZRuGrPvZHayft3mzCdp01kKHhinzBP7RPn3DexsxHOxFeeYYesaIodtPO0qDSelikfuPNTcG3jHArVFtJ67S3iA+Ssfalj6tghq/XiWHXWQ8sVjbRcmUKLK9dQiGbW3T1aQxvmU2h1Kr1Zq2evtbRSfZpC1MdohWoLhWifoyekM+5O8P/67V8B0NMIjqEMZtAAAAAASUVORK5CYII="
            Using ms As New IO.MemoryStream(System.Convert.FromBase64String(b64))
                _IcoIndex = New System.Drawing.Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoIndex
    End Function

    ''' <summary>
    ''' Uses the same lazy decode-and-cache pattern, exposed as a shared accessor.
    ''' </summary>
    Public Shared Function IcoCarpesano() As Bitmap
        If _IcoCarpesano Is Nothing Then
            Dim b64 As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAAAXNSR0IArs4c6QAAAARnQU1BAACxjwv8YQUAAAArdEVYdENvcHlyaWdodABDb3B5cmlnaHQgqSAyMDA4LTIwMTEgSU5DT1JTIEdtYkgQjiFPAAACFUlEQVQ4T7WRTWgTQRiG5+TFivbiWcGTHgIWf4qJsm7cbOJm202yySabpAdFwbYYlJYmB6EUbSgIornoXRARg0oDglQwVihS15g2NTEllP4RQmKrpEgb87opQy+u4EGf6/fMO+83Q/4rXq/XJAjCiN3O50KhYFxVAwfC4bBIx8aoinxUkrpvCYKj4Pd7m4nEA+TzK6jVNhujo2ONYFD9RtXf2dWf1brcrua9+E1o796j/rWJ+ncgnZ5BJDIIvQVUVa1Q3YC+fP3Sa8D08Ae4J5u4m64jen0Ibnc3/H4Fen34fL4lahvQo9WwvoWNClCYq6FtZAVe8RwURUEgENAbhODxeIrUNiAwtbpQrCKTKaM8X8e+4RIUkYMsyzshkiTNUtsAebKUy1WhfShjtbiFPbECLgY9iMVirZu3Q5xO5zS1DZAmPmufqpjJbqBcAtoGs+i/3ANRFPV3cLf2B8/zk9Q2QHyZSaQW8eXjGqpFoH1Ag2hj9B+ItKpvh1it1glqG+BMTZFYBUcGkjh/Zw67r80iGumFy+XaacGybIraBtifvdkfX8aVrpMwR5MgVxfhsJ6Gw+Fo7Q6O434yDNNHbQPYx+NkaAk34rdxbPgtSO887OwZ2Hke+sF1vb5EzT9ge24iZ8dfEOerBrkwrQcUYWPMsJhP5S0Wy2Fq/QWdyYOk4/4YMT9aPnTc97TzRMdeOvnXEPILIxAdwTcF31AAAAAASUVORK5CYII="
            Using ms As New IO.MemoryStream(System.Convert.FromBase64String(b64))
                _IcoCarpesano = New System.Drawing.Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoCarpesano
    End Function

    ''' <summary>
    ''' Shared caches that stay Nothing until the matching icon accessor first runs.
    ''' </summary>
    Private Shared _IcoAplicacion16 As Bitmap
    Private Shared _IcoIndex As Bitmap
    Private Shared _IcoCarpesano As Bitmap
#End Region

    ''' <summary>
    ''' Builds the TablasPosponibles list from the TableName values of the repository dataset. A new
    ''' list is created on each call, in the order of the Add calls.
    ''' </summary>
    Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
        Dim l = New List(Of String)
        l.Add(Repo.Ds.BI_INFORMES.TableName)
        l.Add(Repo.Ds.BI_PANELES.TableName)
        l.Add(Repo.Ds.BI_CONSULTAS.TableName)
        l.Add(Repo.Ds.BI_OBJETOS_CONSULTA.TableName)
        l.Add(Repo.Ds.BI_FORMATOS_CONDICIONALES.TableName)
        l.Add(Repo.Ds.BI_JERARQUIAS_CONSULTA.TableName)
        l.Add(Repo.Ds.BI_FILTROS_CONSULTAS.TableName)
        l.Add(Repo.Ds.BI_ORDENACIONES_CONSULTA.TableName)
        l.Add(Repo.Ds.BI_FILTROS_CONSULTAS.TableName)
        l.Add(Repo.Ds.BI_PROPIEDADES.TableName)
        l.Add(Repo.Ds.BI_SERIES.TableName)
        l.Add(Repo.Ds.BI_ACCIONES_PANEL.TableName)
        l.Add(Repo.Ds.BI_PARAMETROS_ACCION_PANEL.TableName)
        l.Add(Repo.Ds.BI_DEPENDENCIAS.TableName)
        l.Add(Repo.Ds.BI_EXCEPCIONES_DEPENDENCIA.TableName)
        l.Add(Repo.Ds.BI_PLANTILLAS.TableName)
        l.Add(Repo.Ds.BI_PROPIEDADES.TableName)
        l.Add(Repo.Ds.BI_COMPLEMENTOS.TableName)
        Return l
    End Function


End Class

''' <summary>
''' Collection node under an Aplicacion with no data row of its own. Its children come from the
''' BI_COMPLEMENTOS table registered in the constructor, and NewClaseHija wraps each one as a
''' Complemento.
''' </summary>
<AttMetaClase(TiposBase.Complementos, TiposBase.Aplicacion)> _
Public NotInheritable Class Complementos
    Inherits ClaseBase
    Implements IEnumerable(Of Complemento)

    ''' <summary>
    ''' Adds a new child row and returns a fresh Complemento around it. ID_CATALOGO is read from
    ''' Aplicacion.Catalogo, so the application needs a resolvable catalogue first: if Catalogo
    ''' returns Nothing, the .Id access throws before any row is added. METODO and NOMBRE start as
    ''' empty strings.
    ''' </summary>
    Public Function NuevoComplemento() As Complemento
        Dim e As dsBingo.BI_COMPLEMENTOSRow = TablaHijosNewRow()
        e.ID_COMPLEMENTO = Repo.NuevoId
        e.ID_APLICACION = Aplicacion.Id
        e.ID_CATALOGO = Aplicacion.Catalogo.Id
        e.METODO = ""
        e.NOMBRE = ""
        TablaHijosRows.Add(e)
        Return New Complemento(Me, e)

    End Function

    ''' <summary>
    ''' Passes Nothing as the data row because this node only groups children. The fixed Nombre sets
    ''' its display name, and DefineHijos sets the table the children are drawn from.
    ''' </summary>
    Public Sub New(padre As Aplicacion)
        MyBase.New(padre, Nothing)
        Nombre = "Complementos"
        DefineHijos(Repo.Ds.BI_COMPLEMENTOS)
    End Sub

    ''' <summary>
    ''' Casts the parent given to the constructor back to Aplicacion. The constructor's parameter
    ''' type guarantees that cast holds.
    ''' </summary>
    Public Function Aplicacion() As Aplicacion
        Return Padre()
    End Function

    ''' <summary>
    ''' Factory the base class uses to wrap each child row as a Complemento.
    ''' </summary>
    Protected Overrides Function NewClaseHija(dr As System.Data.DataRow) As ClaseBase
        Return New Complemento(Me, dr)
    End Function

    ''' <summary>
    ''' Copies Hijos into a new list before enumerating, so the generic enumerator runs over a
    ''' snapshot, and each item is cast to Complemento as it is copied.
    ''' </summary>
    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Complemento) Implements System.Collections.Generic.IEnumerable(Of Complemento).GetEnumerator
        Dim x As New List(Of Complemento)
        For Each com As Complemento In Hijos
            x.Add(com)
        Next
        Return x.GetEnumerator
    End Function

    ''' <summary>
    ''' The non-generic enumerator walks Hijos directly, without the snapshot the generic one takes.
    ''' </summary>
    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Hijos.GetEnumerator
    End Function
End Class

End Namespace
