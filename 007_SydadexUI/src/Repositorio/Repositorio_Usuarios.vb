' Supplies the UI behaviour for individual user entries and for a repository's user list.
' UIUsuario wraps one Usuario that is either a folder or a user, possibly a duplicate that reaches
' its user through UsuarioReal. PostConstructor hides the actions that do not fit the kind of
' entry. Property editing, password changes and delete prompts go through UsuarioReal, so a
' duplicate works on the user it stands for. UIUsuarios wraps the collection, offers folder and
' user creation, and opens the administration form that FormPropiedades builds.
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Repositorio
    <AttMetaClase(TiposBase.Usuario)> _
    Friend Class UIUsuario
        Inherits UIBase

        ''' <summary>
        ''' Returns Base as a Usuario; the conversion relies on the wrapped object being one.
        ''' </summary>
        Public Function Usuario() As Usuario
            Return Base
        End Function

        Public Sub New(ByVal miBase As Usuario)
            MyBase.New(miBase)
        End Sub

        Public Overrides Sub PostConstructor()
            MyBase.PostConstructor()
            ' Net effect: folders keep Nueva carpeta and Nuevo usuario, while plain users keep
            ' Cambiar password and Duplicar usuario.
            If Not Usuario.EsCarpeta Then _
               AutoAcciones.OcultarAccion(AddressOf NuevoGrupo)

            If Usuario.EsCarpeta Then _
               AutoAcciones.OcultarAccion(AddressOf CambiarPassword)

            If Not Usuario.EsCarpeta Then _
               AutoAcciones.OcultarAccion(AddressOf NuevoUsuario)

            AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)

            AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, Repo.IcoEliminar16)

            If Usuario.EsCarpeta Then _
               AutoAcciones.OcultarAccion(AddressOf DuplicarUsuario)

        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            If Usuario.EsCarpeta Then
                Return New FrmGrupoUsuarios(Usuario)
            Else
                ' Non-folder entries edit UsuarioReal, so opening the properties of a duplicate
                ' edits the user it duplicates.
                Return New FrmUsuario(UsuarioReal)
            End If
        End Function

        Public Function UsuarioReal() As Usuario
            ' Falls back to the entry itself when UsuarioReal is Nothing.
            Return If(Usuario.UsuarioReal, Usuario)
        End Function

        <SoloAdministradores()> _
        <Accion("Propiedades", 1)> _
        Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <SoloAdministradores()> _
        <Accion("Nueva carpeta", 2)> _
        Public Sub NuevoGrupo()
            UIBase.PreguntaNombreNuevaCarpeta(Usuario.NuevaCarpeta)
        End Sub

        <SoloAdministradores()> _
        <Accion("Nuevo usuario", 3)> _
        Public Sub NuevoUsuario()
            Dim nuevo = Usuario.NuevoUsuario
            ' When the new user's property dialog is not accepted, the user is deleted so no
            ' half-created entry remains.
            If Not nuevo.UI.AbrirPropiedades Then
                nuevo.EliminaElemento()
            End If
        End Sub

        <SoloAdministradores()> _
        <Accion("Cambiar password", 4)> _
        Public Sub CambiarPassword()
            ' Windows-authenticated users are refused before the password form opens.
            If UsuarioReal.EsAutentificacionWindows Then
                Box.MensajeCritico("Este usuario tiene la autentificación integrada de Windows. ")
                Exit Sub
            End If
            Using frm = New FrmCambiarPassword(UsuarioReal)
                FrmBasico.Abrir(frm, UsuarioReal)
            End Using
        End Sub

        <SoloAdministradores()> _
        <Accion("Eliminar", 5)> _
        Public Overloads Sub EliminaElemento()
            ' Compares references, refusing deletion when this entry is the connected user object.
            If Usuario.Repo.UsuarioConectado Is Usuario Then
                Box.MensajeCritico("Operación no permitida. No puede eliminarse el usuario conectado.")
                Exit Sub
            End If
            Dim msg As String = "¿Desea eliminar al usuario '{0}'?"
            ' Duplicates get a prompt about removal from this folder, but the name shown is always
            ' that of the real user.
            If Usuario.EsDuplicado Then
                msg = "¿Desea eliminar al usuario '{0}' de esta carpeta?"
            End If
            If Box.Question(String.Format(msg, UsuarioReal.Nombre)) Then
                ' Deletes the wrapped entry itself, which for a duplicate is the duplicate rather
                ' than UsuarioReal.
                Base.EliminaElemento()
            End If
        End Sub

        <SoloAdministradores()> _
        <Accion("Duplicar usuario", 6)> _
        Public Overloads Sub DuplicarUsuario()
            Usuario.NuevoUsuarioDuplicado()
            Box.MensajeInfo("Se ha duplicado el usuario para que pueda pertenecer a diferentes carpetas. Ahora puede mover el usuario duplicado a otra carpeta.")
        End Sub

        Public Overrides Sub Test()
            If Not Usuario.EsCarpeta Then
                ' Builds and cancels the password form for plain users only; folders are skipped.
                Using frm As New FrmCambiarPassword(Usuario)
                    frm.Cancelar()
                End Using
            End If
        End Sub

    End Class

    <AttMetaClase(TiposBase.Usuarios)> _
    Friend Class UIUsuarios
        Inherits UIBase

        Public Function Usuarios() As Usuarios
            Return Base
        End Function

        Public Sub New(ByVal miBase As Usuarios)
            MyBase.New(miBase)
        End Sub

        <SoloAdministradores()> _
        <Accion("Nueva carpeta", 1)> _
        Public Sub NuevoGrupo()
            UIBase.PreguntaNombreNuevaCarpeta(Usuarios.NuevaCarpeta)
        End Sub

        <SoloAdministradores()> _
        <Accion("Nuevo usuario", 2)> _
        Public Sub NuevoUsuario()
            Dim nuevo = Usuarios.NuevoUsuario
            ' Same pattern as in UIUsuario: an unaccepted property dialog discards the new user.
            If Not nuevo.UI.AbrirPropiedades Then
                nuevo.EliminaElemento()
            End If
        End Sub

        Public Overloads Sub AdministrarUsuarios()
            ' The form from FormPropiedades is disposed once the administrator window returns.
            Using frm = FormPropiedades()

                FrmBasico.AbrirAdministrador(frm, Usuarios.Repo)
            End Using
        End Sub

        Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmAdminUsuarios(Usuarios)
        End Function

    End Class


End Namespace
