' Wraps one BI_ACCIONES row as a node in a catalog tree. A row flagged ES_CARPETA acts as a folder
' holding further actions, and a non-folder action holds parameters from BI_PARAMETROS. The
' constructor reads that flag to pick the child table, and NewClaseHija reads it to pick the child
' class, so the two must stay in step. Creating child actions or folders is handed to the owning
' Acciones object, while parameters are created here directly.
Imports Sydadex.BI.SydadexService.dsBingo
Imports System.Drawing
Imports Sydadex.BI.Core


Namespace Catalogos

    <AttMetaClase(TiposBase.Accion, TiposBase.Acciones)>
    Public NotInheritable Class Accion
        Inherits ClaseBase

        ''' <summary>
        ''' Walks up the ancestors to the nearest Acciones node, which is the root for every action
        ''' whether nested or not.
        ''' </summary>
        Public Function Acciones() As Acciones
            Return Ascendiente(TiposBase.Acciones)
        End Function

        Public Function Catalogo() As Catalogo
            Return Me.Acciones.Catalogo
        End Function

        Public Function TipoPadre() As TiposBase
            Return Padre.Tipo
        End Function

        ''' <summary>
        ''' Returns Nothing for a top-level action, whose parent is the Acciones root rather than
        ''' another action.
        ''' </summary>
        Public Function AccionPadre() As Accion
            If Padre.Tipo = TiposBase.Accion Then
                Return Padre
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Filters children by type, so the result is empty for a non-folder action, whose children
        ''' are parameters.
        ''' </summary>
        Public Function SubAcciones() As IEnumerable(Of Accion)
            Dim a As New List(Of Accion)
            For Each c As ClaseBase In Hijos
                If c.Tipo = TiposBase.Accion Then
                    a.Add(c)
                End If
            Next
            Return a
        End Function

#Region "Miembros del DataRow"


        Friend Function AccionRow() As BI_ACCIONESRow
            Return DataRow()
        End Function

        ''' <summary>
        ''' Private backing for the overridable EsCarpeta, read straight from the row's ES_CARPETA
        ''' column.
        ''' </summary>
        Private Property MiEsCarpeta() As Boolean
            Get
                Return AccionRow.ES_CARPETA
            End Get
            Set(ByVal value As Boolean)
                AccionRow.ES_CARPETA = value
            End Set
        End Property

        Public Property Codigo() As String
            Get
                Return AccionRow.CODIGO
            End Get
            Set(ByVal value As String)
                AccionRow.CODIGO = value
            End Set
        End Property

        Public Property DescripcionCorta() As String
            Get
                Return AccionRow.DESCRIPCION_CORTA
            End Get
            Set(ByVal value As String)
                AccionRow.DESCRIPCION_CORTA = value
            End Set
        End Property

        Public Property CodigoDelete() As String
            Get
                Return AccionRow.CODIGO_DELETE
            End Get
            Set(ByVal value As String)
                AccionRow.CODIGO_DELETE = value
            End Set
        End Property

        Public Property CodigoInsert() As String
            Get
                Return AccionRow.CODIGO_INSERT
            End Get
            Set(ByVal value As String)
                AccionRow.CODIGO_INSERT = value
            End Set
        End Property


#End Region

        ''' <summary>
        ''' Folders build Accion children and non-folders build Parametro children, matching the
        ''' table picked in the constructor. Changing one without the other would wrap rows in the
        ''' wrong class.
        ''' </summary>
        Protected Overrides Function NewClaseHija(ByVal dr As System.Data.DataRow) As ClaseBase
            If EsCarpeta Then
                Return New Accion(Me, dr)
            Else
                Return New Parametro(Me, dr)
            End If
        End Function

        ''' <summary>
        ''' Folders keep the base class icon, and only non-folder actions get the embedded one.
        ''' </summary>
        Public Overrides Function IconoPredeterminado() As Drawing.Bitmap
            If EsCarpeta Then
                Return MyBase.IconoPredeterminado()
            Else
                Return IcoAccion16()
            End If
        End Function

        ''' <summary>
        ''' Shared cache filled on first request, so every instance reuses one Bitmap.
        ''' </summary>
        Private Shared _IcoAccion16 As Bitmap
        Public Overloads Shared Function IcoAccion16() As Bitmap
            If _IcoAccion16 Is Nothing Then

                Dim bs As String = "Qk02BQAAAAAAADYEAAAoAAAAEAAAABAAAAABAAgAAAAAAAAAAADjDgAA4w4AAAABAAAAAQAAAGsA/wBzAP8AewD/AJQA/wCcAP8Iewj/CIQI/wilCP8QcxD/EHsQ/xCEEP8QpRD/GHMY/xh7GP8YhBj/GIwY/xilGP8heyH/IYwh/yGUIf8hnCH/IaUh/ymUKf8pnCn/KaUp/zGUMf8xnDH/OZw5/zmlOf9CnEL/QqVC/0qlSv9SpVL/Uq1S/1qtWv9jrWP/Y7Vj/2u1a/9zvXP/e7V7/3u9e/+EtYT/jL2M/4zGjP+czpz/pdal/7Xetf//AP///////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////y8wMDAwMDAwMDAwMDAwMC8wKQgMDAwNDQkJBQUCAScwMAoSFhkZFhcUEBALBwMAMDAPFhsbGzAtHx8fGBAEAjAwExseHh4wMC0fHxwVBwUwMBYdHyAfMDAwLR8cFQsGMDAaHyAfHzAwMDAtHBUQCjAwHSAfHx8wMDAwMC0UFA4wMB4gIB8fMDAwMDAtFBQRMDAgIiIgHzAwMDAtGRYWETAwICUlIiEwMDAtGxkWFhEwMCIoJiMiMDAtHR0bGRkRMDAlKyglJDAtIiAfHhsZETAwJiwrKCYlJCMiIR8eGQwwMC4mJCIgIB8fHh0bGRIqMC8wMDAwMDAwMDAwMDAwMC8AAAAAAAA="

                ' Decodes the embedded Base64 bytes and copies the loaded image into a new Bitmap
                ' before the Using block disposes the stream.
                Using ms As New IO.MemoryStream(Convert.FromBase64String(bs))
                    _IcoAccion16 = New Bitmap(Bitmap.FromStream(ms))
                End Using

            End If
            Return _IcoAccion16
        End Function


        ''' <summary>
        ''' The child table is chosen here from ES_CARPETA: parameters for an ordinary action,
        ''' nested actions for a folder.
        ''' </summary>
        Public Sub New(ByVal miPadre As Object, ByVal dr As System.Data.DataRow)
            MyBase.New(miPadre, dr)
            If Not EsCarpeta Then
                DefineHijos(Repo.Ds.BI_PARAMETROS)
            Else
                DefineHijos(Repo.Ds.BI_ACCIONES)
            End If
        End Sub

        ''' <summary>
        ''' Only folders may hold actions. The row is built by Acciones.NuevaAccion with this folder
        ''' as parent, which stores this folder's Id in ID_ACCION_PADRE.
        ''' </summary>
        Public Function NuevaAccion() As Accion
            If Not EsCarpeta Then
                Throw New ArgumentException("No es posible crear un acción dentro de un acción de negocio base.")
            End If
            Return Acciones.NuevaAccion(Me)
        End Function

        Public Function NuevaCarpeta() As Accion
            If Not EsCarpeta Then
                Throw New ArgumentException("No es posible crear un carpeta dentro de un acción de negocio base.")
            End If
            Return Acciones.NuevaCarpeta(Me)
        End Function

        ''' <summary>
        ''' A folder accepts only actions whose Acciones root is this same instance, compared by
        ''' reference. Non-folders accept nothing, and a null argument throws instead of returning
        ''' False.
        ''' </summary>
        Public Overrides ReadOnly Property AdmiteElHijo(ByVal h As ClaseBase) As Boolean
            Get
                If h Is Nothing Then
                    Throw New Sydadex.Framework.General.SydadexArgumentoNulo("h")
                End If
                If EsCarpeta And h.Tipo = TiposBase.Accion Then
                    Return CType(h, Accion).Acciones Is Acciones()
                Else
                    Return False
                End If
            End Get
        End Property

        Public Overrides ReadOnly Property EsCarpeta() As Boolean
            Get
                Return MiEsCarpeta
            End Get
        End Property

        ''' <summary>
        ''' Casts every child to Parametro, relying on all of a non-folder's children coming from
        ''' BI_PARAMETROS. A folder returns an empty list.
        ''' </summary>
        Public Function Parametros() As IEnumerable(Of Parametro)
            Dim a As New List(Of Parametro)
            If Not EsCarpeta Then
                For Each p As Parametro In Hijos
                    a.Add(p)
                Next
            End If
            Return a
        End Function

        ''' <summary>
        ''' Adds a row to this node's child table with a fresh id, links it to this action through
        ''' ID_ACCION and gives it a default name, then wraps it. The row is typed as
        ''' BI_PARAMETROSRow, which matches the child table of a non-folder action.
        ''' </summary>
        Public Function NuevoParametro() As Parametro
            Dim r As BI_PARAMETROSRow = TablaHijosNewRow()
            r.ID_PARAMETRO_ACCION = Repo.NuevoId
            r.ID_ACCION = Id()
            r.NOMBRE = "Nuevo parametro"
            TablaHijosRows.Add(r)
            Return New Parametro(Me, r)
        End Function

    End Class

End Namespace
