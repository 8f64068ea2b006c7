' Models a user or a user folder as a tree node over one BI_USUARIOS typed row, exposing its
' columns as properties and using the ClaseBase tree for parents, children and the owning Usuarios
' collection. A row whose ES_GRUPO flag is set is a folder: it loads its children from the
' BI_USUARIOS table, can create users and subfolders inside itself, and gets no Planificaciones. A
' row with ID_USUARIO_PRINCIPAL set is a duplicate that shows the name of the real user it points
' to. UsuarioReal, Duplicados, Nombre, Grupos and the pre-delete handler keep a real user and its
' duplicates tied together. Group membership is the chain of folder ancestors of the user and of
' each of its duplicates, and icons are picked from the folder, duplicate and TipoUsuario state
' and built lazily into shared bitmaps.
Imports System.Drawing
Imports Sydadex.BI.SydadexService.dsBingo
Imports Sydadex.BI.Core
Imports Sydadex.Framework.Seguridad
Imports Sydadex.Framework.General.Quality

Namespace Repositorio

''' <summary>
''' The attribute ties this class to TiposBase.Usuario and TiposBase.Usuarios. Instances are built
''' by the constructor below, or by a parent folder through NewClaseHija, and every property reads
''' or writes the row returned by UsuarioRow.
''' </summary>
<AttMetaClase(TiposBase.Usuario, TiposBase.Usuarios)>
Public NotInheritable Class Usuario
    Inherits ClaseBase

    ''' <summary>
    ''' Returns whatever Ascendiente yields for TiposBase.Usuarios. NuevoUsuario and NuevaCarpeta
    ''' delegate creation to that object, and Seguridad reads from it.
    ''' </summary>
    Public Function Usuarios() As Usuarios
        Return Ascendiente(TiposBase.Usuarios)
    End Function

    Public Function Seguridad() As Seguridad
        Return Usuarios.Seguridad
    End Function

    ''' <summary>
    ''' The row stores only the application id, and the getter resolves it back to an object with
    ''' BuscarPrimo against Repo.Ds.BI_APLICACIONES. A null column gives Nothing without any lookup.
    ''' </summary>
    Public Property AplicacionPredeterminada As Aplicaciones.Aplicacion
        Get
            If Not UsuarioRow.IsID_APLICACION_PREDETERMINADANull Then
                Return BuscarPrimo(UsuarioRow.ID_APLICACION_PREDETERMINADA, Repo.Ds.BI_APLICACIONES)
            Else
                Return Nothing
            End If
        End Get
        Set(value As Aplicaciones.Aplicacion)

            ' Assigning Nothing clears the column to DBNull rather than writing an id, so the
            ' getter returns Nothing afterwards.
            If value Is Nothing Then
                UsuarioRow.SetID_APLICACION_PREDETERMINADANull()
                Return
            End If

            UsuarioRow.ID_APLICACION_PREDETERMINADA = value.Id
        End Set
    End Property

    Public Function TipoPadre() As TiposBase
        Return Padre.Tipo
    End Function

    ''' <summary>
    ''' Gives the parent only when it is itself a Usuario, which in practice means a folder. For a
    ''' node directly under a parent of any other type it returns Nothing, and that is what ends the
    ''' walk in GruposDirectos.
    ''' </summary>
    Public Function UsuarioPadre() As Usuario
        Return If(Padre.Tipo = TiposBase.Usuario, DirectCast(Padre, Usuario), Nothing)
    End Function

    ''' <summary>
    ''' Keeps only the children whose Tipo is Usuario and builds a new list on each call, so changes
    ''' to the result do not touch the tree.
    ''' </summary>
    Public Function SubUsuarios() As IEnumerable(Of Usuario)
        Dim oSubUsuarios As New List(Of Usuario)

        For Each cb In Hijos()
            If cb.Tipo = TiposBase.Usuario Then
                oSubUsuarios.Add(DirectCast(cb, Usuario))
            End If
        Next

        Return oSubUsuarios
    End Function

    ''' <summary>
    ''' Typed view of the underlying DataRow. Every column property in this class goes through it,
    ''' so it must return a BI_USUARIOSRow.
    ''' </summary>
    Friend Overloads Function UsuarioRow() As BI_USUARIOSRow
        Return DataRow()
    End Function

    Public Property EsAutentificacionWindows As Boolean
        Get
            Return UsuarioRow.ES_AUTENTIFICACION_WINDOWS
        End Get
        Set(value As Boolean)
            ' Writes the column and then calls ActualizarIcono, as the TipoUsuario and UsuarioReal
            ' setters also do.
            UsuarioRow.ES_AUTENTIFICACION_WINDOWS = value
            ActualizarIcono()
        End Set
    End Property

    Public Property EsGrupoDirectorio As Boolean
        Get
            Return UsuarioRow.ES_GRUPO_DIRECTORIO
        End Get
        Set(value As Boolean)
            UsuarioRow.ES_GRUPO_DIRECTORIO = value
            ActualizarIcono()
        End Set
    End Property

    Public Property Path As String
        Get
            Return UsuarioRow.PATH
        End Get
        Set(value As String)
            UsuarioRow.PATH = value
        End Set
    End Property

    Public Property TipoUsuario As TiposUsuario
        Get
            ' The column holds an enum name as text. Only an exact match against the TiposUsuario
            ' names is parsed; any other text falls back to Usuario. For example, "Disenador"
            ' gives TiposUsuario.Disenador, while "disenador" or "" gives TiposUsuario.Usuario.
            Dim oType = GetType(TiposUsuario)

            If [Enum].GetNames(oType).Contains(UsuarioRow.TIPO_USUARIO) Then
                Return CType([Enum].Parse(oType, UsuarioRow.TIPO_USUARIO), TiposUsuario)
            Else
                Return TiposUsuario.Usuario
            End If

        End Get
        Set(value As TiposUsuario)
            ' Stores the enum name produced by ToString, which the getter's name match reads back
            ' unchanged.
            UsuarioRow.TIPO_USUARIO = value.ToString
            ActualizarIcono()
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes the column as given, with no hashing. EstablecerPassword is the path that
    ''' stores a hashed value.
    ''' </summary>
    Public Property Password As String
        Get
            Return UsuarioRow.PASSWORD
        End Get
        Set(value As String)
            UsuarioRow.PASSWORD = value
        End Set
    End Property

    Public Property Activo As Boolean
        Get
            Return UsuarioRow.ACTIVO
        End Get
        Set(value As Boolean)
            UsuarioRow.ACTIVO = value
        End Set
    End Property

    Public Property DebeCambiarPassword As Boolean
        Get
            Return UsuarioRow.DEBE_CAMBIAR_PASSWORD
        End Get
        Set(value As Boolean)
            UsuarioRow.DEBE_CAMBIAR_PASSWORD = value
        End Set
    End Property

    Public Property PermitirPasswordNulo As Boolean
        Get
            Return UsuarioRow.PERMITIR_PASSWORD_NULO
        End Get
        Set(value As Boolean)
            UsuarioRow.PERMITIR_PASSWORD_NULO = value
        End Set
    End Property

    ''' <summary>
    ''' Kept private because EsCarpeta exposes it as read-only. The ES_GRUPO column is what makes a
    ''' row a folder.
    ''' </summary>
    Private Property MiEsGrupo As Boolean
        Get
            Return UsuarioRow.ES_GRUPO
        End Get
        Set(value As Boolean)
            UsuarioRow.ES_GRUPO = value
        End Set
    End Property

    Public Property FechaPassword As Date
        Get
            ' A null column comes back as Nothing, which for Date is the default Date value, so
            ' callers cannot tell a null column from a stored default. The setters always write a
            ' real date and never restore null.
            If UsuarioRow.IsFECHA_PASSWORDNull() Then Return Nothing
            Return UsuarioRow.FECHA_PASSWORD
        End Get
        Set(value As Date)
            UsuarioRow.FECHA_PASSWORD = value
        End Set
    End Property

    Public Property FechaCreacion As Date
        Get
            If UsuarioRow.IsFECHA_CREACIONNull() Then Return Nothing
            Return UsuarioRow.FECHA_CREACION
        End Get
        Set(value As Date)
            UsuarioRow.FECHA_CREACION = value
        End Set
    End Property

    Public Property FechaModificacion As Date
        Get
            If UsuarioRow.IsFECHA_MODIFICACIONNull() Then Return Nothing
            Return UsuarioRow.FECHA_MODIFICACION
        End Get
        Set(value As Date)
            UsuarioRow.FECHA_MODIFICACION = value
        End Set
    End Property

    ''' <summary>
    ''' Called by the ClaseBase machinery for each child row of a folder. Each child becomes a
    ''' Usuario whose parent is this node, so UsuarioPadre and the Grupos walk can climb back up.
    ''' </summary>
    Protected Overrides Function NewClaseHija(dr As System.Data.DataRow) As ClaseBase
        Dim u As Usuario = New Usuario(Me, dr)
        Return u
    End Function

    ''' <summary>
    ''' Folders keep the base class icon. Any non-folder gets the administrator bitmap here,
    ''' whatever its TipoUsuario; IconoElemento is where the type-specific choice is made.
    ''' </summary>
    Public Overrides Function IconoPredeterminado() As System.Drawing.Bitmap
        Return If(EsCarpeta, MyBase.IconoPredeterminado(), IcoUsuarioAdmin())
    End Function

    ''' <summary>
    ''' Shared cache for IcoUsuarioAdmin. It stays Nothing until the first call, and after that
    ''' every Usuario receives the same Bitmap instance.
    ''' </summary>
    Private Shared _IcoUsuarioAdmin As Bitmap

    Public Shared Function IcoUsuarioAdmin() As System.Drawing.Bitmap

        ' Decoded only on the first call. Callers share the returned instance, so they must not
        ' dispose or change it.
        If _IcoUsuarioAdmin Is Nothing Then

            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBEbyAyMCBGZWIgMjAwMyAxMzoyNjozNSArMDEwMB7kc+QAAAAHdElNRQfTCRwQHQ88VJyKAAAB+0lEQVQ4T63Q3WvScRQG8GcWNFBiESE0KFhlN6tFsVEX1UXFsGJ/QDWIYje72Fok68LqQmsvhVn0HjKCieQoZAy1rLXSvaFb7sUJW5TL2pY6immKlt8nuxgRhP4uOrfnnM95Af5nTNzBphn7dtenoYMJn6nEHWyHQrIfeYTNX6fUX9JzdWT8NDOhIxwx4qokoOcoVsx7yn3RUbWIj+3r5EJ1mLP7OWzAC0lArwG1S8FqZoJ7n/5uYLR8MjVaxsFrsEkCpqzKN4veSs47ynaQlVU/PhwScwN72KfDPUnAe5vym5iuyIb6dqmi7o0TKU8RmTjOREQrRkylz7w6bMkLTT9WJLmwm3HfVpF4Bfo7Vgn/Q5BjcpJNDHlPZF62FT/waLDmn9DzFnRHHGBySMaARZFyalFrv4Bjdh1iYWsOCijJ7EVOOA4v9pyD1ngfK/+C3HqsHb4Oo7sVNwcNUC0nnU3Y4DSsS2c/qhlz5qDZCjKp50BH1UxnHdQF/9N1Fo0/x0vJ0E4yfICx1+v5vTcHLdUIy3n557xAvx6rx02I0I8sJ2WCgZLcBirhMRYJVwvE3VNoywsMNEDefRk22yUIa3Nu6lvwnQXi9kn4npzBjfZ6FBc84RYgs2iwzXUF6WQ/hLkRGbvmz48KAssF5nrUdDUjYm5Aq+QmqYW/AMwcBApkL2hgAAAAAElFTkSuQmCC"

            ' Wrapping the loaded image in a new Bitmap gives a copy that does not depend on the
            ' stream, so the Using block can close the MemoryStream while the cached bitmap stays
            ' usable.
            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioAdmin = New Bitmap(Image.FromStream(ms))
            End Using

        End If

        Return _IcoUsuarioAdmin
    End Function

    ''' <summary>
    ''' Shared cache filled on first use by IcoLlave and returned to every caller afterwards.
    ''' </summary>
    Private Shared _IcoLlave As Bitmap

    Public Shared Function IcoLlave() As System.Drawing.Bitmap

        ' Same lazy pattern as IcoUsuarioAdmin: decode the embedded base64 text once, copy it into
        ' a Bitmap, then release the stream.
        If _IcoLlave Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACt0RVh0Q3JlYXRpb24gVGltZQBNbyAxNSBEZXogMjAwMyAxNjo0NTo0NiArMDEwMNleQcsAAAAHdElNRQfTAhEBMA+EIObuAAABv0lEQVQ4T62Su0tCYRjGo9vUfxBRa2tLETRkf4RU6iIS6KApIoo3vIE38L6IigrqoCCiiEfzhgWhqBgEQtAWNdXiUNH79p5o7pyhA99w4Hl+3/M+37u09J9fPB4PJ5PJJ5vNdu/1end5s7PZ7BYrjkaj/ul0CrPZDNxu91M4HF7nBSHjSzAYvEwkEmsOh+N6NBpBLBZDp9N5xAtA4vdMJgMU+zmVSn1MJhPM5/NotVptvAA+n+9xPp/jeDzG4XCItVoNC4UCejyeBaU45ITQvOfpdBooOrbbbajX60D/WC6X0eVyLSwWywEnhIRmap8xGo0MjfADqVQq2Gq10G63v5lMpn1OCCsIhULLBoPhajAYAMMw0Gw2sdvtotlsfpXL5adKpfJEIBCs/gmLRCLLOp2uTbdDo9GAfr+PvV4P/X4/Ul9IkDs6O39CRCLRil6vv6tWq0ClQqlUQvYUi0XI5XJAgAnnSGKxeEWtVl/TogEZMRAIoEql+mI70mg0z5wAVkBzn7FGWnGUSCQ3Uql0j8y3Wq2WO8EvYJOeedHpdNi9AJlMdiEUCjcUCsU2rwS/kGMq9YGe+JNuz/M28hF+A9bRBWVn5O1PAAAAAElFTkSuQmCC"

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoLlave = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoLlave
    End Function

    ''' <summary>
    ''' Shared cache for the icon that IconoElemento shows for duplicate users.
    ''' </summary>
    Private Shared _IcoDuplicado As Bitmap

    Public Shared Function IcoDuplicado() As System.Drawing.Bitmap

        ' Built on first use and shared from then on. The stream is released once the Bitmap copy
        ' exists.
        If _IcoDuplicado Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAALEQAACxEBf2RfkQAAACt0RVh0Q3JlYXRpb24gVGltZQBTbyAxNiBGZWIgMjAwMyAyMDoxODozMyArMDEwMNaWXJ8AAAAHdElNRQfTAhATMQs9SAPNAAAB/klEQVQ4T2NgGBKgubnJYP78RUcnTpz8r6ys4n5GRlY00Q6vqakROXr0+Ku9ew/8Lyws+l9ZWfW/uLj0b1xcrBdRhixdurT92bMXQE0lzx0dHT16e/s2L1y4+H9sbNxhggZUVVUJnTt34eOuXXv+h4SEZIM0/P//X/vmzVv/gd74RtCAhQuXNLx+/f5/eXnFSycnJw6Qhj9//hu8ePHyf0pK6mecBtTUVMtOnTo9E+j39wcPHv7v7e01G6iYEaTh589fs0Dh4e3tsw3FAGBIy61evbbm2LGTp8+fv/Tv7NmL/48fP/m/ubntf05O7v8zZy6c2b59m8nbtx++V1fX/ncHArgBfX193qdOnfl648bt/yD/dnX1/I+PT36yfPnKP7W1tf87O7veXL587X9bW+e3q1ev/w8ODr4IcxHYkNmz5zy6ffve/+jomJc2NnYTLSwsbEEKJkyYdHbTpi1Al5x+t2LFKqCtHv8LCgr/u7m5xqI4v6Ki8tvNm3f+P3787MSbN58qPnz41PDmzfuTly5d+QfSWFFR9d/Pz/+/i4srCJ/z8PBgQTEgLCxsGsifCxYs+r97997/a9euBzq3439UVDTI1h/u7m7Pvby8P3t5ea22t/cVxwj90NBQ5oCAkFIPD/drbm7uf9zc3L4BbToMtCkbGFbCBON7QBUAAOEjDpiJwZikAAAAAElFTkSuQmCC"

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoDuplicado = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoDuplicado
    End Function

    ''' <summary>
    ''' Shared cache for the icon IconoElemento shows for TiposUsuario.Disenador users.
    ''' </summary>
    Private Shared _IcoUsuarioDisenador As Bitmap

    Public Shared Function IcoUsuarioDisenador() As System.Drawing.Bitmap

        ' Decoded once, then reused for every designer node.
        If _IcoUsuarioDisenador Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAAK7wAACu8BfXaKSAAAACp0RVh0Q3JlYXRpb24gVGltZQBEaSA5IE1yeiAyMDA0IDIzOjAwOjM0ICswMTAw0SEJggAAAAd0SU1FB9QEFAoDC97onQwAAAHvSURBVDhPtdFNSNMBGMfxZyy6NEGoYEVgL/QmFO0QOqMojKICc5BJ4VCit4OUVKS50qIijPTSQbPURGa1GjVszWGsrLmEbEtyHYxwvkQLZ1LobJX79ofouP7r0AO/2/P7PIdH5H8MXjFF2qV77FlqNOzSDow6pTjpO/TJ5onAkmmoBQ4qSeNLn8SjbjmWFBLziQf2KsVCJUaIa2FSGHHJZMQhGarId78mBAuUsl5JlgIcgB8WiO7no0OG1IEeGYbFxAZ38O1dIVP9h4m+zCNSL+OjbXJcFSCoqY7dmfuT5+fBXwM9V+BpKZyTRtXynwUqpQlnAXjLfse2DarkSFJAUWy5LsXsbhg7nQo31kJDJsOlenQF1hJVYM9I+kzzq8ze7EdejB3vCbzNxfcmm53dNhbdrIiv6Uy7/lckt8t4qXG8grqIC7kwjZNybnMI8+urGG652dq1ML70/jJzQiTvxbpAO9domqrDZHWzstWPweZhdW2AooeXORnKYr5Vb08I7Ovd8rWNi+zqdCJnPiOVn5DyD0jZEHI0zIlgPvrW2f6EgMmXMVA9sZs5NUHk7BhSMYJYlPKpEFI8iOHeJlKaZ7QkBNY/SddteLyiap6lxKPJeRCWHEdMttsnZGNLv6xqvjurXpcvdtGqfuNfFn4Bbfch/RR36UwAAAAASUVORK5CYII="

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioDisenador = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoUsuarioDisenador
    End Function

    ''' <summary>
    ''' Shared cache for the fallback icon in IconoElemento, used for users that are not folders,
    ''' duplicates, administrators or designers.
    ''' </summary>
    Private Shared _IcoUsuarioNormal As Bitmap

    Public Shared Function IcoUsuarioNormal() As System.Drawing.Bitmap

        ' Same lazy decode-and-copy step as the other icon getters.
        If _IcoUsuarioNormal Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAABAAAAAQCAYAAAAf8/9hAAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAALEQAACxEBf2RfkQAAACt0RVh0Q3JlYXRpb24gVGltZQBEbyAxNCBOb3YgMjAwMiAxNjo0MzowNiArMDEwMNsFUO0AAAAHdElNRQfTAhsPNQeSr1f3AAACM0lEQVQ4T62SW0gTABSGz5pj6S5e2yxXmm45tGmhSNRDoxtRD0VFJAQx7Wph2xLN0gq62HU0CktjytaaW4k6t2Wz8pIukQaaw24jGswYSAVCgZDub9HjBttD5/n/v/8/h0P0v0enIL6ugh6ZTtE3cxX522vpi6WaBvVHKTemrDYV3TGqFsB1S4ZXN3LRfY7gbiLY62k0JoDhGH2c61cDY1eB8WvwNG9BbwPBdoGCbUeIHxXiupzux9ubwLtGwKPF3FAtTMoEGJU0315H3KgAdG3Sw30RmNCEGlwHXp8FnAdhr2Ldj2r+K4Cx+DgGlIDrDDBUA/RVAh07fsNaIogN8CCPN9+0LoCeA0CPAnDsQaA696WWYqhvIZI5pTzP44IsTNqvwPtEjS5VKRzieNiyOTOtTKoBESNik2ai1BF5WgCmEvSvF0FbWY/b+8rxVJaEyb0ZGN0qxPOiZOiZjLsRAfeI6mY1qzCrKcSvhnz4yjPgKxPBq1iGsZ2L4dq4CH1rUtCZGR80EMnDILYVvMGZS/n4fj4P07VSTKkk8B4OrVIqwpvt6RiWp6G3KAkOKQ86FsMcBnCuTpz6qpbAf1IM34kcfD6Uhff7l2J81xKMbBZgYG0KnhXyYRVz0JrA9IcBulPZHc6CxKCvIhufyv6ZJ3aL4N4Wqh9Kf1GcDLOQDYuAHTSzGMMR79BCtOEhN66xcznHbZXwpq053J8dmQk/LMKFHwy8OGvok07riVbG9A+xiv4AWGwZVJalhDAAAAAASUVORK5CYII="

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioNormal = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoUsuarioNormal
    End Function

    ''' <summary>
    ''' Shared cache for IcoUsuarioDisenador32. It is a separate image from IcoUsuarioDisenador with
    ''' its own lazy initialisation.
    ''' </summary>
    Private Shared _IcoUsuarioDisenador32 As Bitmap

    Public Shared Function IcoUsuarioDisenador32() As System.Drawing.Bitmap

        ' Built once from its own embedded string and shared from then on.
        If _IcoUsuarioDisenador32 Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAACAAAAAgCAYAAABzenr0AAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAALEQAACxEBf2RfkQAAACt0RVh0Q3JlYXRpb24gVGltZQBEaSAyNyBBcHIgMjAwNCAxMDowMjo0MyArMDEwMHKKB+IAAAAHdElNRQfUBBsIAzg63zgiAAAGxUlEQVRYR9WWe0xUZxrGX0F01aamXc1u3cY22Wysabu7WkSlVdR6SawGBa26dt2GUqkC02idKnIRhRa8oMFWRwfBC6iANxCVywgIeMWqW6wIinJVnNHRgWGYAjPz9DmA/+xfFGebdJJfvjNz5pzneS/fe47I7+WDKnFrzhfvpgLZoz8ldxszxfwgQ8yPsuTGwyyJtRbJG/+3WFArHsZcqW0pFlgrJ6LNsAA2yzzYWifgZ/1wPL3aD/XHxYISUTndBO6L+zOdtLZVTQawjySQcOJHppG3yWC0mwT1meLoKJJop5lAobhS/F57zXiKbCObSAQJIvPJBPJXMhCwCexPBdVHxdFeIIudYgI/yWxTUT8KLCXLSXD38UKu08k/yZ8BhwvwswBmluiO4M4hefYkR15/YRMok8T2+jcpMpN4Ex8ym0who4lyjtF3ULyFGMljQaNOUJEiuaZiefWFTJhL5Ja96S8U+Qfx6EYRHkn4u8OtS7yVsAegJ/WkWnD/qODmXqm26OS1Xptg1zfaWwZQbAgZ1iWKV7uEHX8C7PNY+yhygMd5PHeBXCTHaWoJ6jIFtakS2GsDlmJ53MHGguM5rDUCyU5SS+zERO6SU8xGLOxNfmi95wnDuQG4lSwW40kZ1XsDRWK0PaS4lSAAthY1mssGwXSxH/RFAn0J610oeJAjMOQMgSHzLRiTR8Kwe6i+Ol22NGXIyF6LKxeaC6W8rXoEHOZP0HzVDS05H8BxMRK4vh24mQDHTxquWuDGd8CVGOA858Pxj4H9Yw6/kPDzi1Eh8/VnxPrspKAjxxcoXM0ShwJXWfcbnAk/xnWtpdEsfxhQrAbS5wDJ7yU6xYByE5TLYOwc+9/OyPK/BIpWdYmVMhOlG7rWS4y8hOKFK4CDnA8HPcKdZqDTRMqYICR6AjoOowIVcI4mStYw5aSEWSmiuGLuLBs0YRwz4DHVuQYOjugP7egKpM8C8r6gEI3kcyoqZhRhHYXzAoBjLJPWvRZbpa9TDXRm4dA7o6F9y4x0TsJsfyDnc8IRrazZJHMRo3/XgdR35ztd/LXYS9PEr7RghH+qvU3jrkQJpH0EHOVoPsKm288n5c6R+DIwxC7Tzx0T32t/c4oJDSb9YXhMzl5ZdNUhYQ2QHXbkcspVlq2A6cg0tO8bC0vyB6gp8EV+22r8cU8dJOBHyIdnWsclxn38QibWWuf2/9Y0S7esVIXddZch8YDE2fCf0uvQIRkZOICj2IM0TsVUPqpPIBpTzpRANpgxWpuN8fFqW5TFK7jXJuI6fLdGPZzLyZ6HMmRhePITyBYrXtY8RRFfSrKwm6Lf4xjF0/mecAIb4Ft8GhL6DO9nFEJjWQZVuac95Olk319t4nssfDv8wQxbri0d55CNy5TxLqiAbLJAotuwt+kQDWhYjO3MQhyzEMvjSCy8kAEJMeL1HWU0FYhY4wIEl417Ev7YY+ivMrHJ6qPdZljKSM/gLGMr5u2WXbsC+aYVEmVFwPV85GMrz27hIygWmVhPm2s6I5dVRrisr2dZApDIN6cVFROxssYzpscG4jG9b1j9DFNGu5bJT2PTHUYBUqAuL8BwzSNsvZAGl01PMOlkKWbmFOOj3EKMO3IRQ7ZV4OVo5QkZgoEhp3AQX0BLYozzsLxsbMOSfHHtkYk4y/xREQ2z2WipjDAZp/kiqmOzhd7Nhu+RH9Bw/0NI2F3IeiMkwgAJ1/N7I3nA+tdDU7gRElxCA/68ail2OT5HwDV3x8qG99/pkYGNVu/FsY/+RfF9rHMCU6xFiiUJfz98GxLZROEWdvpjrhRdR9EIbs8wbr/QWshasroeoq7DoHU3kcQ350RmIahsPIJrPHo2oDa2z1FvNnxK8V3cajtY23hMPcHtFWli/Rnthkc8ftglHk4xRXxtDZuvGrLmPuTrKhpghgLr8HVVBMMIwFeVk6Cq8ljWowzEtnpHfNu4iI21k+33HXtgM16K5A6I4jZUolbElagV8c6oKa4Ir77XJb7qDuSrSkjQPfz7fDwN+CP4pidUd9z9emRgO3zeXNc464ewupkOTbOK2yuG0TC6KNY7sjvtzyMP6Y78ubiyKtErLC/HCHUCVLdHOYIqx5wNqHF/pUcGlD99kieuMVbvBaH6KTf8LvjYZc5ZuPhfRl/VdbiuvIU+akao7o50RTmj5fj97Ar6LOY2nJ0F8ToMeS+pfdiSzbpQs/s03rJPj8X/94+hzZOH9fdJ8xu0IGX7gLkH8txmpdx2m3HA4DI1ucV18v6WPl77jK5eSdUuE5LOu05M3O/mtSuk76QdM2RmyuBei/6WF/4CqP55bw4eVAkAAAAASUVORK5CYII="

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioDisenador32 = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoUsuarioDisenador32
    End Function

    ''' <summary>
    ''' Shared cache for IcoUsuarioNormal32, filled on first call.
    ''' </summary>
    Private Shared _IcoUsuarioNormal32 As Bitmap

    Public Shared Function IcoUsuarioNormal32() As System.Drawing.Bitmap

        ' Decoded once and copied into a Bitmap before the stream is closed.
        If _IcoUsuarioNormal32 Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAACAAAAAgCAYAAABzenr0AAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAALEQAACxEBf2RfkQAAACt0RVh0Q3JlYXRpb24gVGltZQBEbyAxNCBOb3YgMjAwMiAxNjo0MzowNiArMDEwMNsFUO0AAAAHdElNRQfTAwYXDS3TrXbgAAAGzklEQVRYR9WXeVBUBRzHf4LkOoIgILccuhyCCEiZWh5ZaVp5ZGZJeISkRIgHilAKAokICIpISAoiJKcotxzLfSywgCSaoqKWeIx5lE1aut9+b1enmf7C2JppZ37zdt68fd/P9/f7/t6bJfo/fY6tp9cPelPm4bV0Ln0DXc3yp46cAErND6bc4u3UUBZOGacP0Px/xVNJAMWkeJM8ewuhcDuh9CsCC+LkDkLlLkJdLKF+D1csyfsy6GuGGKQykKIt5JHsTTi+lZATSMj0J+R+wSAhhIqIv8Sl+wltiYRGBvkxk1aoBKDbk9STvOjKt36E+FWEVB8R6iLt0RBlj4odpsgLHKKAqn3agcY4QtM+QnkUXcIBUhswRNYGmpi0hhC3ktAe9wogCwNaggEpV3MQ0BqCzgQXHN+mHIEwioa9PKJwkrcm0IQBA+RtIq94D273NnOgncUbtwFNXIJ4Mx8bv+RjMDI2cxYiCTW7lSVkQ7aXPAYMkLORQne7Ex6WfcbOt7NjhmjfCXREcDd2sDifawlBy15H5AcRJAxRHU0oDiU0x9ImVQBEpa4mFgxnoVA+7gK+iwVOxwGnopUQ0lBcy16EI+uVIRW2pCCYRxFB6wcMkOZDYY2BuuyahQQAQfTMfuBckhJCJoBxHngsJ0OMUB5qpNiSY7wlleH03oAByr1EJoif8BitLC5UZyQL7wPOMkRXDNDGYE2ch/otQJ0/UPwJDn5OOOpHT7oiyXTAAAANwh7Xe2jaqhQSWi5AdETxd86BANUQCFRvACq9geNLcT9WLCsNopABiz+7AY64dkGylhP/hRJCKoQxRBnAJj5Xu4nFfYEyLyBrHpD9UozKxIUbIXdiPPKWADUsVMttFtpdH6BsuXBOgCtfA5R6AqkzgbxJbqoFKJ88HSlT5Khax05ZTMJuq/m7hKvCBzi5GihZBRQsB5JcH6BgvJ5KARRdyHCtQvZCdsrPgzJ2K4iWfsrlARSt4GLx9BlA/uQIlYsrADInWSDR+QayecYlLFq8kouFC5exqBuQORO/7XL4uU6sNV2lb0KFeIS1xTVfce5lL6vHv0ePBQ44ACkv87z53ZDyIpcTLvnYodBGE8U2mvIyY1Fnq4H6PJV0Arudp9zebHP7brAD7gfZos1vFgqKCtCZGYJTaf6oSt+JxL37cMxkMDoXGkM2zxg1r+ojx1AkzxOpJ3cTvfCPQRBtYyGIP4xxwh9xzvglbCxk66YiIa8SybnFSMwtQULiIRQ56UE2ZyQ6F5mida4hmt4wQN0MfWQZi/iNTAXxRIP/EQS+tMu7FzaOW+6Kx/EueBjtiKurTHjl5+LEZneOwRuocR2CUwsMceZjM3QuMEHLHEM0zByp6EL1ZD0c0RyMbKLw5wbANrF9n6/4yaNYZzza44SHMc74ddd43A+1R99aS1xaYYyeZSboXW2JnpWWOL3EDO0MIH0KUD1FDxUv6eCkkzYO0qDfJUQOzwXxyHdMcN9GGzyIcMSvOx3xIHwc7oU64E7QWNwKtMX1TTa44iNGj6clzrqbo+sDM8jmG0P6liHqXxuJqim6KJ+gg9Lx2jhqOASZROnPBXDP06rm5hZb3A1xwN3t9rgTbI/bgniAHfr8bHB1rRiX1ozGeXbf7TYKp943Rdu7xmiexfOfrg/JJF2UuWijyEEL+TbDkET0Wy6RTr8gIonUetzMfroVaIebAbbs2E4hfMPfFn3s/AdfMXq9R+PCKna/zBzffWiGjoUmHEAjNHIAa6fqoXLiCJRy+wvtGEA8DMkiNeQRLegXwPXF2rrtC0zlgtO+jda45se1wRo/rrPGVW57rxeLe1rh/HILdC9VuhfWr3m2sv3C/Mtf1EGJ43B2r4njVsOQOlwRxp39Auida2Db+rYRz3gMLnqOVsz6svcYhfDF1Vbo8bDE90/FuxabKsLX8sz9NE7/JMH9cBRz+0+w+xyLoUgfoQEeQU6/AG6+aWjXPEP/SfdSc4WbXi8W5bCd/8QS51ZYKEJ3+qNReCYuwDa9qdx9IXySySOQwA/QYu6AAJA7aihStQYLALX9AhAu+mGGnrtkgvbPkom6iqD1COLLLXnfzdHNK9fJbe/g1Le+YwTpbAM0vG6AmqnC7uuiigN4UEMN+daaSNPRwCG1QfIsovoKojn9BhAuvOI0zLjFSSuq1F7rVrmLDj9c9CCdZQQZp13GbZfNN0EbuxeCV83OS8ZpI8d8KNK43d8QyTOILrBwdCmRy3MJ//3iNCKN/NGiaVkmooAM/ReOHtHRkB7WVL94SKR+I0mNbvIfwV5+3LbvJyrkY3QikTsHbsyARP+rH/8JjuOds5TT8OoAAAAASUVORK5CYII="

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioNormal32 = New Bitmap(Image.FromStream(ms))
            End Using

        End If

        Return _IcoUsuarioNormal32
    End Function

    ''' <summary>
    ''' Shared cache for IcoUsuarioAdmin32, filled on first call.
    ''' </summary>
    Private Shared _IcoUsuarioAdmin32 As Bitmap

    Public Shared Function IcoUsuarioAdmin32() As System.Drawing.Bitmap

        ' Same one-time decode as the other icons.
        If _IcoUsuarioAdmin32 Is Nothing Then
            Dim base64String As String = "iVBORw0KGgoAAAANSUhEUgAAACAAAAAgCAYAAABzenr0AAAABGdBTUEAALGPC/xhBQAAAAlwSFlzAAALEQAACxEBf2RfkQAAACt0RVh0Q3JlYXRpb24gVGltZQBEbyAyMCBGZWIgMjAwMyAxMzoyNjozNSArMDEwMB7kc+QAAAAHdElNRQfTAwYQCCtC9jEVAAAFzUlEQVRYR82WeVDUZRzGHxFSLO/QcVJTE8dstBosz8R70swuy3K0ssa8RtM8SjxSm9FMpwZ0wvtAUBRSF5QVUBRU4hI55djlWlx2QVxOF1jc39N3UesfpyVdqt/MO/Ob3ff3Pp/3fd7v877A//3hTbjVXMQmc3K/hNrEXlkmNY4wCb3+FW4WYbo1b1g56zeS9ZvJxq20ls5lRTi0LECHFoVgIeaw7J1GNqwnKxeRt+eSZbPJO5+xOnEgGYfvWgxAxD1ZMrahoXQRDUlvsezGVAGYRRo/kPYeLdpxZCyutQgAU9HpXmbvYrN+HvOixrIgajQ1EcNYkzWZNEwT8Qlk8WTWR8HUMgBp8FHKP2d+lCe1kcNZlTYuuyHrjXHW/PFneWsSK5Jfo6wODaGo4xE4ORSCOrgruUMst1OmUXPegzUZY/Xkp8/ZRMjh61g4imVXBpFFHqyKwB2HijeJxONX3vmE2vChvHXJQyE/nPpQhPTwq04cJBvQnfcy+vJuOG44FMASDtf66z0rrcVvMydUZlkwIvpPcTNceMfDkBvcjczty8ornWmOwG6HAuhVmGrJHsr6HE/mqPqThUNm/TX7kR/VJLvTGDtcwAay4DhYfhrvOxRAF4SfqPMUgWHMDelj1QR37t1kS91YFxpfucn8oaRFwoghrNQtYbY/SgrCMJtAK4eA6EOcwqgbQeYNZll0z2qfGXj2/uZ7c0ux2o1VkfKa2o7UTxEIH2lBLIofwwQ/XDKp8NITQ+jPtU1m/mDxWPw3TGxg4YTXyZmb69MGKKmHnFl7xdlWerTECkhWT7LiC4Hwp6XemzdPdmnQ7JcVPItnHhtEH/JUCjX9pMTGkKb50ubQkj6AqQfA6igRzW7D3EAXFgaDVRdAJUl+y/Mg6ySqqaIx60vGeqOoxB8zHgtCEwQ1M3qQGR1lhl15N8aF6QfBsnM28bbUX+jOeF9kJviiItMP1IfI9oi22dK+KSHJndKOMyfMQ0n6GWpdANz/EUjmUazVqVxpCGvDgmAnpom4KUIE8juwNKYHk/ciwxiAbsYT6HN9L64IDDWBUg1qsLHJlufFlnkCcYy1pq286tOuLnYLNptPwbVZIKZz6KENbGUq+g0stc06xUns6Mj80PZM8UXUXfX9TWl7Sn3hrPXDBllyS8p+NNlScV5sSZTvCiSqLd8LyBlqf/+YKi/kpXhjWrMg7kVjTPFJaA0CoAt1YtEx5JWewML4DLR+1ADGQIyM2oH8aztbs047lbpTYO0lgUiz2TJdIHyl+THO70Xl/FqcSfgFfeyCbNsFpwoV+psvo590tlvj13bgkP6yVE/FLCrGWdSFdaVR9aBasvuQVQsE4gTLdet4Zp1TbdgaeB1egzZ2QZrTofgA3C9tRyNLRoldo+WYniT3hhk0Jb7KPEnLStlDynWxUsKNjbYQUzEj8l36L0Zoc8a32+fadhw1RHQhNRLdOXJL0rwspSliJRPZWDCB2iBXFsueMseILemdyJqZStzh3sqRJUiwO7i9Djl7MbBp9pIPTO0gvruRmRJQWS8IjO0wk+g2TGDJhV7MOXY/O3IDYA3+Fty/AJvsjW/3/5htCCiRZGTyg3ajtby7CozMNL27wPQWWwYx62Rna6KU7E0RP70eVv+vUXF6EdzsCvxdh/yDcIvainpb2d2LB1MOwGyKhMIb9xNSue4sIE/LqnS1nl4L5cRq8Ko3lIBlUMK9MP+JxB9+nOqNGdE/w1ymhuK/HMqRpWCRlKENqDHOliNg+mFYj62CcngFfINWISvCC6sdIv5wkGQfeF78ATHqDbh6fDlUe76CUnMZEuMS07FQgtcI2Aoke8PBd8dHzKJV0EpcSNwtpXcRtEEk7WlaGaq9MN2hs37UYAyCs98ynMoOkLMhXA4wseX4SvF+WVO52Q0zhwDuGA/nXd/gUPw+KHG7xPclUCLXYopDBm/uILbr2bbF+HHfQpwLXIqNzf3uP+33Bys7/OzQg/wcAAAAAElFTkSuQmCC"

            Using ms As New System.IO.MemoryStream(Convert.FromBase64String(base64String))
                _IcoUsuarioAdmin32 = New Bitmap(Image.FromStream(ms))
            End Using
        End If

        Return _IcoUsuarioAdmin32
    End Function

    ''' <summary>
    ''' Assigned only in the constructor and only for non-folder rows, so on a folder it stays
    ''' Nothing unless set from outside.
    ''' </summary>
    Public Property Planificaciones As Planificaciones


    ''' <summary>
    ''' The base constructor must run first so that EsCarpeta can read the row. A folder then
    ''' registers BI_USUARIOS as the source of its children and returns early. A plain user instead
    ''' gets its own Planificaciones bound to this node.
    ''' </summary>
    Public Sub New(padre As ClaseBase, dr As System.Data.DataRow)
        MyBase.New(padre, dr)

        If EsCarpeta Then
            DefineHijos(Repo.Ds.BI_USUARIOS)
            Return
        End If

        Me.Planificaciones = New Planificaciones(Me)
    End Sub

    ''' <summary>
    ''' All three type checks use the non-short-circuit And, so TipoUsuario is always read. The
    ''' result is False for folders whatever their stored type.
    ''' </summary>
    Public Function EsUsuarioSimple() As Boolean
        Return (TipoUsuario = TiposUsuario.Usuario) And Not EsCarpeta
    End Function

    Public Function EsAdministrador() As Boolean
        Return (TipoUsuario = TiposUsuario.Administrador) And Not EsCarpeta
    End Function

    Public Function EsDisenador() As Boolean
        Return (TipoUsuario = TiposUsuario.Disenador) And Not EsCarpeta
    End Function

    ''' <summary>
    ''' Nothing or an empty string stores an empty password. Any other value is replaced by the
    ''' output of Criptografia.EncryptSHA256Managed, so the plain text never reaches the row.
    ''' </summary>
    Public Sub EstablecerPassword(value As String)
        If value Is Nothing Or value = "" Then
            UsuarioRow.PASSWORD = ""
            Return
        End If

        UsuarioRow.PASSWORD = Criptografia.EncryptSHA256Managed(value)
    End Sub

    ''' <summary>
    ''' True when grupo is this user itself, one of its folder ancestors, or a folder ancestor of
    ''' any of its duplicates, because Grupos includes all of these.
    ''' </summary>
    Public Function Pertenece(grupo As Usuario) As Boolean
        Return Grupos.Contains(grupo)
    End Function

    ''' <summary>
    ''' Cache for Grupos. It is filled only when the connected user exists and is not an
    ''' administrator; otherwise it stays Nothing and the list is rebuilt on every call.
    ''' </summary>
    Private _Grupos As IEnumerable(Of Usuario)

    Public Function Grupos() As IEnumerable(Of Usuario)
        If _Grupos IsNot Nothing Then Return _Grupos

        ' Starts from this user's own chain and then adds each duplicate's chain. For a user U in
        ' folder F, with a duplicate D in folder G, that gives U, F, D, G. Distinct then removes
        ' folders that both chains share.
        Dim oGrupos As List(Of Usuario) = GruposDirectos().ToList
        Duplicados.ToList.ForEach(Sub(u) oGrupos.AddRange(u.GruposDirectos))

        Dim resultado = oGrupos.Distinct.ToList

        ' When UsuarioConectado returns Nothing, the null-conditional call gives Nothing, and Not
        ' Nothing is not True, so nothing is cached in that case either. Only a connected
        ' non-administrator gets a cached result.
        If Not Repo.UsuarioConectado()?.EsAdministrador() Then
            _Grupos = resultado
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Walks up through UsuarioPadre, starting with this node, until a parent that is not a Usuario
    ''' is reached. The result therefore always includes this node first, followed by its folders
    ''' from nearest to farthest.
    ''' </summary>
    Private Function GruposDirectos() As IEnumerable(Of Usuario)
        Dim Grupos As New List(Of Usuario)

        Dim oPadre As Usuario = Me

        While oPadre IsNot Nothing
            Grupos.Add(oPadre)
            oPadre = oPadre.UsuarioPadre
        End While

        Return Grupos
    End Function

    Public Property UsuarioReal As Usuario
        Get
            'Retornamos nulo si este no es un usuario duplicado. 
            If Not EsDuplicado() Then Return Nothing

            'Buscamos el usuario real
            Dim oUsuarioReal = Repo.Usuarios().TodosLosUsuarios().Where(Function(us) us.Id() = UsuarioRow.ID_USUARIO_PRINCIPAL).FirstOrDefault()

            'Retornamos el resultado si este es válido        
            If oUsuarioReal IsNot Nothing AndAlso oUsuarioReal IsNot Me AndAlso Not oUsuarioReal.EsCarpeta Then
                ' Any id that does not resolve, that points back to this node, or that points at a
                ' folder gives Nothing. Nombre then falls back to its placeholder text in that
                ' case.
                Return oUsuarioReal
            Else
                Return Nothing
            End If

        End Get
        Set(value As Usuario)
            ' Assigning Nothing clears ID_USUARIO_PRINCIPAL, which turns this node back into a
            ' non-duplicate for EsDuplicado. Any other value stores that user's Id.
            If value Is Nothing Then
                UsuarioRow.SetID_USUARIO_PRINCIPALNull()
            Else
                UsuarioRow.ID_USUARIO_PRINCIPAL = value.Id()
            End If

            ActualizarIcono()
        End Set
    End Property

    ''' <summary>
    ''' Being a duplicate depends only on the column being non-null. It does not require the id to
    ''' resolve, so a duplicate whose real user is missing still counts as one.
    ''' </summary>
    Public Function EsDuplicado() As Boolean
        Return Not UsuarioRow.IsID_USUARIO_PRINCIPALNull()
    End Function

    ''' <summary>
    ''' Cache for Duplicados, with the same rule as _Grupos: cached only for a connected
    ''' non-administrator.
    ''' </summary>
    Private _Duplicados As IEnumerable(Of Usuario)

    Public Function Duplicados() As IEnumerable(Of Usuario)
        If _Duplicados IsNot Nothing Then Return _Duplicados

        ' Matches on object identity with UsuarioReal, so it finds only the nodes whose resolved
        ' real user is this exact instance. The result is an array, which the caching and the
        ' ToList calls elsewhere rely on.
        Dim resultado = Repo.Usuarios().UsuariosBase.Where(Function(u) u.UsuarioReal Is Me).ToArray

        If Not Repo.UsuarioConectado()?.EsAdministrador() Then
            _Duplicados = resultado
        End If

        Return resultado
    End Function

    Public Overrides Property Nombre As String
        Get
            ' A non-duplicate uses its own stored name. A duplicate always shows the real user's
            ' current name, and shows a fixed placeholder text when the real user cannot be
            ' resolved.
            If Not EsDuplicado() Then
                Return MyBase.Nombre
            ElseIf UsuarioReal IsNot Nothing Then
                Return UsuarioReal.Nombre
            Else
                Return "Usuario inválido"
            End If
        End Get
        Set(value As String)
            ' Renaming writes this row and then every duplicate's row, so the stored names stay in
            ' step. Renaming a duplicate writes its own row, but its getter keeps returning the
            ' real user's name.
            MyBase.Nombre = value

            For Each u In Duplicados()
                u.Nombre = value
            Next
        End Set
    End Property

    ''' <summary>
    ''' The order of checks decides the icon: folder first, then duplicate, then administrator, then
    ''' designer, and anything else gets the normal user icon. A duplicate of an administrator
    ''' therefore shows the duplicate icon.
    ''' </summary>
    Public Overrides Function IconoElemento() As Bitmap
        If EsCarpeta Then
            Return (MyBase.IconoPredeterminado()) ' Icono carpeta
        ElseIf EsDuplicado() Then
            Return (Usuario.IcoDuplicado()) ' Icono usuario duplicado
        ElseIf (EsAdministrador()) Then
            Return (Usuario.IcoUsuarioAdmin()) ' Icono administrador
        ElseIf (EsDisenador()) Then
            Return (Usuario.IcoUsuarioDisenador())
        Else
            Return (Usuario.IcoUsuarioNormal()) ' Icono Usuario Normal
        End If
    End Function

    ''' <summary>
    ''' Overrides the base folder test with the ES_GRUPO column. The constructor, the creation
    ''' methods and the icon logic all depend on this value.
    ''' </summary>
    Public Overrides ReadOnly Property EsCarpeta As Boolean
        Get
            Return MiEsGrupo
        End Get
    End Property

    ''' <summary>
    ''' Duplicating a duplicate links the new node to the same real user rather than chaining
    ''' duplicates, because UsuarioOriginal is UsuarioReal when it exists.
    ''' </summary>
    Public Function NuevoUsuarioDuplicado() As Usuario
        Assert(Not EsCarpeta, "No se puede crear un duplicado de una carpeta")

        Dim UsuarioOriginal = If(UsuarioReal, Me)

        If UsuarioOriginal IsNot Nothing Then

            ' UsuarioReal is set before Nombre so the new node already counts as a duplicate when
            ' named. The name is also written to its row, and MoverComoHermanoDe then places it
            ' next to this node.
            Dim oDuplicado = Repo.Usuarios.NuevoUsuario()
            oDuplicado.UsuarioReal = UsuarioOriginal
            oDuplicado.Nombre = UsuarioOriginal.Nombre
            oDuplicado.MoverComoHermanoDe(Me)

            Return oDuplicado

        Else

            Return Nothing

        End If
    End Function

    ''' <summary>
    ''' Uses the function-name return variable: creates the user inside this folder, names it, and
    ''' turns Windows authentication off.
    ''' </summary>
    Public Function NuevoUsuario(nombreUsuario As String) As Usuario
        NuevoUsuario = NuevoUsuario()
        NuevoUsuario.Nombre = nombreUsuario
        NuevoUsuario.EsAutentificacionWindows = False
    End Function

    ''' <summary>
    ''' Only a folder may create users. The Assert guards this, and the work is delegated to the
    ''' Usuarios collection with this folder as the parent.
    ''' </summary>
    Public Function NuevoUsuario() As Usuario
        Assert(EsCarpeta, "No es posible crear un usuario dentro de un usuario base.")
        Return Usuarios.NuevoUsuario(Me)
    End Function

    ''' <summary>
    ''' Same function-name return pattern as NuevoUsuario(String): creates the subfolder and then
    ''' names it.
    ''' </summary>
    Public Function NuevaCarpeta(nombreCarpeta As String) As Usuario
        NuevaCarpeta = NuevaCarpeta()
        NuevaCarpeta.Nombre = nombreCarpeta
    End Function

    ''' <summary>
    ''' Only a folder can hold subfolders, so the Assert rejects plain users before delegating to
    ''' Usuarios.NuevaCarpeta.
    ''' </summary>
    Public Function NuevaCarpeta() As Usuario
        Assert(EsCarpeta, "No es posible crear una carpeta de usuarios dentro de un usuario base.")
        Return Usuarios.NuevaCarpeta(Me)
    End Function

    ''' <summary>
    ''' Before this node is removed, every duplicate that points at it is deleted, so no duplicate
    ''' is left pointing at a missing user. The ToList copy means the deletions do not change the
    ''' sequence while it is being walked.
    ''' </summary>
    Private Sub Usuario_AntesDeEliminarElemento(sender As Object, e As SydadexAntesEventArgs) Handles Me.AntesDeEliminarElemento
        Duplicados.ToList.ForEach(Sub(u) u.EliminaElemento())
    End Sub

End Class


End Namespace
