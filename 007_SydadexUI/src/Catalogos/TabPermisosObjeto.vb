' Shows one object's permissions on a tab. The constructor sets the hide/show radio pair from the
' object's Ocultado flag and binds its Permisos to a reorderable list box. The two buttons pass
' the creation of a grant or restriction to the permissions' UI object.
Namespace Catalogos
Public Class TabPermisosObjeto
    Private Objeto As BI.Catalogos.Objeto
    Private Lista As UI.Controles.BingoListBox

    Sub New(ByVal obj As BI.Catalogos.Objeto)
        InitializeComponent()
        Me.Objeto = obj

        Me.OcultarElemento = Objeto.Ocultado

        Lista = New UI.Controles.BingoListBox(Me.KryptonListBox1, Objeto.Permisos)
        Lista.PermitirReordenar = True

        Dock = DockStyle.Fill
    End Sub


    Property OcultarElemento() As Boolean
        Get
            Return Me.RadioOcultar.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.RadioOcultar.Checked = value
            ' Both radios are set so they always stay opposite.
            Me.RadioMostrar.Checked = Not value
        End Set
    End Property


    Private Sub btnConcesion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConcesion.Click
        ' CType throws InvalidCastException if Permisos.UI is not a UIPermisos.
        CType(Objeto.Permisos.UI, UI.Aplicaciones.UIPermisos).NuevaConcesion()
    End Sub

    Private Sub btnRestriccion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestriccion.Click
        CType(Objeto.Permisos.UI, UI.Aplicaciones.UIPermisos).NuevaRestriccion()
    End Sub

End Class
End Namespace
