' Represents one permission row granting a user or group a predefined profile on the element that
' owns its Permisos collection. The profile is stored as the enum name in a string column. Reading
' falls back to SoloLectura when the text is not a known name, and writing refreshes the displayed
' name and icon. The display name combines the user's name with a Spanish description of the
' profile, and the icon is chosen from the profile.
Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.BI.Catalogos
Imports Sydadex.Framework.General
Imports Sydadex.BI.Repositorio

Namespace Aplicaciones

    <AttMetaClase(TiposBase.Permiso, TiposBase.Permisos)> _
    Public NotInheritable Class Permiso
        Inherits ClaseBase
        Public Sub New(ByVal padre As Permisos, ByVal dr As DataRow)
            MyBase.New(padre, dr)
        End Sub
#Region "Propiedades"
        ''' <summary>
        ''' When the owner is an Objeto, a SoloLectura request is stored as ControlTotal; every
        ''' other combination is stored as given.
        ''' </summary>
        Public Property PerfilPredeterminado As PerfilesPredeterminados
            Get
                Return Me.MiPerfilPredeterminado
            End Get
            Set(ByVal value As PerfilesPredeterminados)
                'Restricciones para el permiso de objeto. No tienen solo lectura. 
                'Ya que deberían deshabilitarse
                If Me.Permisos.Padre.Tipo = TiposBase.Objeto And value = PerfilesPredeterminados.SoloLectura Then
                    Me.MiPerfilPredeterminado = PerfilesPredeterminados.ControlTotal
                Else
                    Me.MiPerfilPredeterminado = value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Derived from the user and the profile, so the setter discards any value. For example,
        ''' user X with ControlTotal shows as X (Control total).
        ''' </summary>
        Public Overrides Property Nombre As String
            Get
                If Me.Usuario Is Nothing Then
                    Return "Permiso no definido"
                Else
                    Return Cadena.Format("{0} ({1})", Me.Usuario.Nombre, Me.DescPerfil)
                End If
            End Get
            Set(ByVal value As String)

            End Set
        End Property
        ''' <summary>
        ''' Any profile other than ControlTotal and SoloLectura, Oculto included, reads as Sin
        ''' acceso.
        ''' </summary>
        Private Function DescPerfil() As String
            Select Case Me.PerfilPredeterminado
                Case PerfilesPredeterminados.ControlTotal
                    Return "Control total"
                Case PerfilesPredeterminados.SoloLectura
                    Return "Solo lectura"
                Case Else
                    Return "Sin acceso"
            End Select
        End Function
        Public Function EsPermisoOcultar() As Boolean
            Return Me.PerfilPredeterminado = PerfilesPredeterminados.Oculto
        End Function
        Public Property Usuario As Usuario
            Get
                If Not Me.PermisoRow.IsID_USUARIONull Then
                    Return DirectCast(BuscarPrimo(Me.PermisoRow.ID_USUARIO, Me.Repo.Ds.BI_USUARIOS), Repositorio.Usuario)
                End If
                Return Nothing
            End Get
            Set(ByVal value As Usuario)
                If value Is Nothing Then
                    Me.PermisoRow.SetID_USUARIONull()
                Else
                    Me.PermisoRow.ID_USUARIO = value.Id
                End If
                ' The display name includes the user, so it is refreshed after the id changes.
                Me.NombreCambiado_Click()
            End Set
        End Property
        ''' <summary>
        ''' ControlTotal and Oculto get their own icons; every other profile falls through to the
        ''' view icon.
        ''' </summary>
        Public Overrides Function IconoPredeterminado() As Drawing.Bitmap
            Select Case Me.PerfilPredeterminado
                Case PerfilesPredeterminados.ControlTotal
                    Return Repo.IcoOK16
                Case PerfilesPredeterminados.Oculto
                    Return Repo.IcoEliminar16
            End Select
            Return Repo.IcoVista
        End Function
#End Region
#Region "Relaciones Padre"
        Public Function Permisos() As Permisos
            Return DirectCast(Padre, Permisos)
        End Function
#End Region
#Region "Fila"
        Friend Function PermisoRow() As dsBingo.BI_PERMISOSRow
            Return DirectCast(DataRow, dsBingo.BI_PERMISOSRow)
        End Function
        Public Property Comentario As String
            Get
                Return Me.PermisoRow.COMENTARIO
            End Get
            Set(ByVal value As String)
                Me.PermisoRow.COMENTARIO = value
            End Set
        End Property

        Private Property MiPerfilPredeterminado As PerfilesPredeterminados
            Get
                Dim tEnum = GetType(PerfilesPredeterminados)
                Dim names = [Enum].GetNames(tEnum)
                ' Matching is against the exact enum names, so an empty or differently spelled
                ' value yields SoloLectura instead of reaching Enum.Parse.
                If names.Contains(PermisoRow.PERFIL_PREDETERMINADO) Then
                    Return [Enum].Parse(tEnum, PermisoRow.PERFIL_PREDETERMINADO)
                Else
                    Return PerfilesPredeterminados.SoloLectura
                End If
            End Get
            Set(ByVal value As PerfilesPredeterminados)
                ' Stores the enum name, the same text the getter parses back.
                PermisoRow.PERFIL_PREDETERMINADO = value.ToString
                NombreCambiado_Click()
                ActualizarIcono()
            End Set
        End Property
#End Region

        Protected Overrides Function TablasPosponibles() As IEnumerable(Of String)
            'Todos los permisos deben estar creados no hay posponibles porque siempre habrá que escribirlos
            Return New List(Of String)
        End Function


    End Class

End Namespace
