' Edits the name and description of a folder of business actions. The constructor copies both into
' text boxes, and only Aceptar writes them back, so Cancelar leaves the action unchanged.
Namespace Catalogos
<UI.Comun.attBingoForm(BI.Core.TiposBase.Accion, "Carpeta de acciones de negocio", "Defina las características de esta carpeta.")> _
Partial Class FrmCarpetaAccion
    Implements UI.Comun.IBingoForm
    Private Accion As BI.Catalogos.Accion
    Public Sub New(ByVal a As BI.Catalogos.Accion)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Accion = a
        Me.txtNombre.Text = Accion.Nombre
        Me.txtDescripcion.Text = Accion.Descripcion
    End Sub

    Public Function Aceptar() As Boolean Implements UI.Comun.IBingoForm.Aceptar
        Accion.Descripcion = Me.txtDescripcion.Text
        Accion.Nombre = Me.txtNombre.Text
        Return True
    End Function

    Public Sub Cancelar() Implements UI.Comun.IBingoForm.Cancelar

    End Sub
End Class
End Namespace
