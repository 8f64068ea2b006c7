Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports ComponentFactory.Krypton.Workspace
Imports System.Windows.Forms
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Comun
Imports Sydadex.BI.Repositorio
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Aplicaciones


Namespace Repositorio
''' <summary>
''' Wizard hosted inside a parent form that creates the first server, catalog, application and
''' report of the repository.
''' </summary>
Friend Class FrmAsistenteNuevaSolucion

#Region " Atributos "

    Private Repo As Repo

#End Region

#Region " Constructores "

    Public Sub New(r As Repo)

        ' Checked before InitializeComponent, so a null repository throws before any control is
        ' built.
        If r Is Nothing Then Throw New ArgumentNullException("r")

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Nos interesa la asociación de estos formularios con el repositorio
        ' ya que deben crear el primer catálogo y esto se colgará del repositorio
        ' en el momento de la creación. Sin embargo, aún no pertenecemos a ninguna
        ' jerarquía hasta que se crea un primer elemento (el cual deberemos liberar
        ' si el usuario decide no comprometerse)
        Me.Repo = r

        Me.txtNombre.Text = ""

        ' El control Krypton Listbox está sobre un ListBox normal, por lo que podemos
        ' acceder directamente a los eventos de dibujo
        Me.ListBoxTecnologias = Me.KryptonListBoxTecnologias.ListBox

        ' Agregamos las tecnologías disponibles al ListBox
        For Each Tecnologia As Tecnologia In Me.Repo.Tecnologias()
            Me.KryptonListBoxTecnologias.Items.Add(New ListTecnologiaItem(Tecnologia))
        Next

    End Sub

#End Region

#Region " Items "

    ' Clase utilizada para mostrar el nombre de la tecnologia en el ListBox
    Private Class ListTecnologiaItem
        Inherits KryptonListItem

#Region " Auxiliares "

        Public Property Tecnologia As Tecnologia

#End Region

        ''' <summary>
        ''' Keeps the Tecnologia so the selected item can be cast back to create its server.
        ''' </summary>
        Public Sub New(t As Tecnologia)
            Me.Tecnologia = t
            Me.ShortText = t.Nombre
            Me.Image = My.Resources.data
        End Sub

    End Class

#End Region

#Region " Código heredado del modelo general "

    Private WithEvents ListBoxTecnologias As ListBox
    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click

        ' Comprobamos si es válido el nombre de la solución
        If String.IsNullOrEmpty(Me.txtNombre.Text.Trim) Then
            Comun.Box.MensajeInfo("Debe indicar un nombre para la nueva solución.")
            Exit Sub
        End If

        If Me.KryptonListBoxTecnologias.SelectedItem Is Nothing Then
            Comun.Box.MensajeInfo("Debe seleccionar una base de datos de la lista.")
            Exit Sub
        End If

        Me.Repo.Nombre = Me.txtNombre.Text

        ' Creamos un primer servidor de BD del tipo elegido
        Dim s As Servidor = CType(Me.KryptonListBoxTecnologias.SelectedItem, ListTecnologiaItem).Tecnologia.Servidores.NuevoServidor()

        ' Pedimos los datos del servidor
        Dim Resultado As Boolean = UI.Recursos.UIServidor.AbrirPropiedadesYTestconexion(s)

        ' On failure the wizard stays open and the new server is removed, so the user can retry or
        ' choose another technology.
        If Resultado Then

            ' Establecemos modo simplificado
            Me.Repo.ModoSimplificado = True

            Me.Repo.RecienCreado = True

            ' Creamos un catálogo Rolap, con el mismo nombre
            Dim c As Catalogo = Me.Repo.Catalogos.NuevoCatalogoRolap()
            c.Nombre = Me.Repo.Nombre

            ' The catalog uses the server just tested; the application is then bound to this
            ' catalog.
            c.Servidor = s

            ' Ya tenemos el Servidor asociado. Creamos un nuevo informe
            ' de la misma manera.
            Dim a As Aplicacion = Me.Repo.Aplicaciones.NuevaAplicacion()
            a.Nombre = Me.Repo.Nombre

            a.Catalogo = c

            Dim i As Informe = a.Informes.NuevoInforme()
            i.Nombre = "Informe 1"

            Me.Cerrar()
        Else

            ' Liberamos el servidor
            s.EliminaElemento()
            s = Nothing

        End If

    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Me.Cerrar()
    End Sub
    Public Sub Cerrar()
        ' Without a hosting form there is nothing to close and the call does nothing.
        If Me.ParentForm IsNot Nothing Then
            Me.ParentForm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Double-click goes through the same validation as the accept button.
    ''' </summary>
    Private Sub ListBoxTecnologias_DoubleClick(sender As Object, e As EventArgs) Handles ListBoxTecnologias.DoubleClick
        btnAceptar_Click(sender, e)
    End Sub

#End Region

    Private Sub FrmAsistenteNuevaSolucion_ParentChanged(sender As Object, e As EventArgs) Handles Me.ParentChanged
        ' ParentForm is still null in the constructor, so Enter is bound to the accept button only
        ' once the control is hosted.
        If Me.ParentForm IsNot Nothing Then
            Me.ParentForm.AcceptButton = Me.btnAceptar
        End If
    End Sub

End Class
End Namespace
