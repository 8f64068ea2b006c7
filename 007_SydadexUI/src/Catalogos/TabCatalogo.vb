' Edits a catalog's name, description and server in a tab that fills its controls from the catalog
' when built and writes them back only when Aceptar passes validation. The chosen server lives in
' the Servidor property until then, so browsing or selecting servers leaves the catalog unchanged
' if the host cancels.
Imports Sydadex.BI
Imports Sydadex.BI.Catalogos
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos
Imports Sydadex.BI.Seguridad
Imports Sydadex.BI.Tecnologias
Imports Sydadex.UI.Comun
Imports Sydadex.UI.Recursos

Namespace Catalogos
<attBingoForm(TiposBase.Catalogo, "Catálogo", "Escriba el nombre identificativo de este catálogo")>
Friend Class TabCatalogo
    Implements IBingoForm
    Dim Catalogo As Catalogo

    Sub New(ByVal MiCatalogo As Catalogo)
        InitializeComponent()
        Catalogo = MiCatalogo
        txtCatalogo.Text = Catalogo.Nombre
        txtDescripcion.Text = Catalogo.Descripcion

        Servidor = Catalogo.Servidor


    End Sub

    Dim _Servidor As Sydadex.BI.Recursos.Servidor
    ''' <summary>
    ''' The setter also keeps txtServidor in step, showing an empty box for Nothing.
    ''' </summary>
    Public Property Servidor As Sydadex.BI.Recursos.Servidor
        Get
            Return _Servidor
        End Get
        Set(value As Sydadex.BI.Recursos.Servidor)
            _Servidor = value
            If value Is Nothing Then
                txtServidor.Text = ""
            Else
                txtServidor.Text = Servidor.Nombre
            End If

        End Set
    End Property

    Private Sub btnServidor_Click(sender As Object, e As EventArgs) Handles btnServidor.Click
        ' Ctrl+click opens the current server's properties, and only if the permission check on
        ' AbrirPropiedades passes; without a server it falls through to the selector.
        If My.Computer.Keyboard.CtrlKeyDown And Servidor IsNot Nothing Then
            Dim MiUI As UIServidor = Servidor.UI
            If MiUI.TengoPermiso(AddressOf MiUI.AbrirPropiedades) Then MiUI.AbrirPropiedades()
        Else
            Dim S As New Seleccionador(TiposBase.Departamento)
            ' Only a confirmed selection replaces Servidor; otherwise the current one stays.
            If S.SeleccionarServidor(Catalogo.Repo.Tecnologias, Servidor) Then
                Servidor = S.ElementoSeleccionado
            End If
        End If
    End Sub

    Private Sub txtServidor_DoubleClick(sender As Object, e As EventArgs) Handles txtServidor.DoubleClick
        If Servidor IsNot Nothing Then Servidor.UI.AbrirPropiedades()
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar
        ' The name is checked before the server, so only the first missing field is reported and
        ' nothing is written.
        If txtCatalogo.Text = "" Then
            Box.MensajeExclamativo("Debe establecer un nombre para este catálogo")
        ElseIf Servidor Is Nothing Then
            Box.MensajeExclamativo("Debe seleccionar un SERVIDOR para este catálogo")
        Else
            Catalogo.Descripcion = txtDescripcion.Text
            Catalogo.Nombre = txtCatalogo.Text
            Catalogo.Servidor = Servidor
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Nothing to undo, since edits stay in the controls until Aceptar.
    ''' </summary>
    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub

End Class
End Namespace
