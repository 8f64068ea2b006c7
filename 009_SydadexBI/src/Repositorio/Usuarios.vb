Imports Sydadex.BI.Core
Imports Sydadex.BI.SydadexService
Imports Sydadex.Framework.General


Namespace Repositorio
    ''' <remarks>MI SEGURIDAD</remarks>
    <AttMetaClase(TiposBase.Usuarios, TiposBase.Seguridad)>
    Public NotInheritable Class Usuarios
        Inherits ClaseBase


        Sub New(ByVal padre As Seguridad)
            MyBase.new(padre, Nothing)
            Nombre = "Usuarios"

            DefineHijos(Repo.Ds.BI_USUARIOS)
        End Sub

        Private _TodosLosUsuarios As IEnumerable(Of Usuario)

        Function TodosLosUsuarios() As IEnumerable(Of Usuario)
            ' The cache is used only when it exists and a non-administrator is connected. With no
            ' connected user, or with an administrator, the list is rebuilt on every call.
            If _TodosLosUsuarios IsNot Nothing AndAlso Repo.UsuarioConectado IsNot Nothing AndAlso Not Repo.UsuarioConectado.EsAdministrador Then Return _TodosLosUsuarios


            Dim mod1 As New List(Of Usuario)

            For Each u As Usuario In Me.DescendientesTipo(TiposBase.Usuario)
                mod1.Add(u)
            Next

            If Repo.UsuarioConectado IsNot Nothing AndAlso Not Repo.UsuarioConectado.EsAdministrador Then
                _TodosLosUsuarios = mod1
            End If

            Return mod1
        End Function

        Function SubUsuarios() As IEnumerable(Of Usuario)
            Dim mod1 As New List(Of Usuario)

            For Each u As Usuario In Hijos()
                If u.Tipo = TiposBase.Usuario Then mod1.Add(u)
            Next

            Return mod1
        End Function

        Function Seguridad() As Seguridad
            Return Me.Padre()
        End Function

        Protected Overrides Function NewClaseHija(dr As DataRow) As ClaseBase
            Return New Usuario(Me, dr)
        End Function

        Friend Function NuevaCarpeta(padre As ClaseBase) As Usuario
            If padre Is Nothing Then Throw New SydadexArgumentoNulo

            Dim u As dsBingo.BI_USUARIOSRow = TablaHijosNewRow()

            u.ID_USUARIO = Repo.NuevoId
            u.NOMBRE = "Nueva carpeta de usuarios"
            u.ES_GRUPO = True
            ' A folder created directly under the collection is owned by the repository through
            ' padre.Id; any other parent makes it a subfolder through ID_USUARIO_PADRE.
            If padre.Tipo = TiposBase.Usuarios Then
                u.ID_REPOSITORIO = padre.Id
                u.SetID_USUARIO_PADRENull()
            Else
                u.SetID_REPOSITORIONull()
                u.ID_USUARIO_PADRE = padre.Id
            End If

            _TodosLosUsuarios = Nothing
            u.FECHA_CREACION = Now
            u.FECHA_MODIFICACION = Now

            TablaHijosRows.Add(u)
            Return New Usuario(padre, u)
        End Function

        Function NuevaCarpeta(nombreCarpeta As String) As Usuario
            ' Creates the folder under this collection and then renames it, so the row holds the
            ' default name until the assignment.
            Dim mod1 As Usuario = NuevaCarpeta()

            mod1.Nombre = nombreCarpeta

            Return mod1
        End Function

        Function NuevaCarpeta() As Usuario
            Return NuevaCarpeta(Me)
        End Function

        Function NuevoUsuario() As Usuario
            Return NuevoUsuario(Me)
        End Function

        Friend Function NuevoUsuario(padre As ClaseBase) As Usuario
            If padre Is Nothing Then Throw New SydadexArgumentoNulo
            Dim u As dsBingo.BI_USUARIOSRow = TablaHijosNewRow()

            u.ID_USUARIO = Repo.NuevoId
            u.NOMBRE = "Nuevo usuario"

            ' Unlike NuevaCarpeta, the owner test compares the object with Me and writes Repo.Id
            ' rather than padre.Id.
            If padre Is Me Then
                u.ID_REPOSITORIO = Repo.Id
            Else
                u.ID_USUARIO_PADRE = padre.Id
            End If

            u.ES_GRUPO = False
            ' New users start active, with an empty password that is allowed to be empty and must
            ' be changed.
            u.PASSWORD = ""
            u.PERMITIR_PASSWORD_NULO = True
            u.DEBE_CAMBIAR_PASSWORD = True

            u.ACTIVO = True
            _TodosLosUsuarios = Nothing

            u.FECHA_CREACION = Now
            u.FECHA_MODIFICACION = Now

            TablaHijosRows.Add(u)
            Return New Usuario(padre, u)
        End Function

        Function UsuariosReales() As IEnumerable(Of Usuario)
            Dim mod1 As New List(Of Usuario)


            For Each u As Usuario In Me.UsuariosBase
                If u.EsDuplicado Then Continue For

                mod1.Add(u)
            Next

            Return mod1
        End Function

        Function UsuariosBase() As IEnumerable(Of Usuario)
            Dim mod1 As New List(Of Usuario)

            For Each u As Usuario In Me.TodosLosUsuarios
                If Not u.EsCarpeta Then mod1.Add(u)
            Next

            Return mod1
        End Function

        Function BuscarUsuario(user As String) As Usuario
            If user Is Nothing Then Throw New SydadexArgumentoNulo("user")

            ' Matches names without regard to case by upper-casing both sides with the invariant
            ' culture, and only among active, non-folder, non-duplicate users. It returns the
            ' first match in tree order, or Nothing when none matches.
            Return (From u1 In Me.UsuariosReales
                    Where u1.Nombre.ToUpperInvariant = user.ToUpperInvariant And u1.Activo).FirstOrDefault
        End Function
    End Class

    ''' <summary>
    ''' Each instance records one download: its start time, the source table name and an identifier.
    ''' The constructor leaves the counts and FechaFin at their defaults.
    ''' </summary>
    Public Class LogDescargasRepo
        ''' <summary>
        ''' Shared by all instances; every constructed entry is appended here.
        ''' </summary>
        Private Shared _Auditadas As New SortableBindingList(Of LogDescargasRepo)

        Public Shared Function Auditadas() As SortableBindingList(Of LogDescargasRepo)
            Return _Auditadas
        End Function

        Sub New(r As DataRow)
            If r Is Nothing Then Throw New SydadexArgumentoNulo

            ' The entry joins the shared list before its fields are filled in.
            Auditadas.Add(Me)

            Me.Fecha = Now

            Me.RegistroPadre = r.Table.TableName
            ' Uses the NOMBRE column as the identifier when the table has one, and otherwise the
            ' value of the first column.
            If r.Table.Columns.Contains("NOMBRE") Then
                Me.Id = r.Item("NOMBRE")
            Else
                Me.Id = r.Item(0)
            End If
        End Sub

        Public Property Fecha As DateTime
        Public Property FechaFin As DateTime

        Public Property RegistroPadre As String
        Public Property NumTablas As Integer

        Public Property Registros As Integer


        Public Property DataSetSize As Integer
        Public Property Id As String

        Public ReadOnly Property Duracion As TimeSpan
            Get
                ' A difference of a second or more below zero becomes zero. With FechaFin left at
                ' its default DateTime value, FechaFin - Fecha is hugely negative, so Duracion
                ' reports 0. A difference of -0.5 seconds passes through unchanged.
                Dim i As TimeSpan = Me.FechaFin - Me.Fecha

                If i.TotalSeconds > -1 Then Return i
                Return New TimeSpan
            End Get
        End Property
    End Class
End Namespace
