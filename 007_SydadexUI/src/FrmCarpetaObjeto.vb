' Dialog form for a catalog folder that builds a definition tab and a permissions tab from the
' same object. The object's hidden state is recorded at construction. On accept, the hide choice
' from the permissions tab is copied onto the object, and the catalog is notified only when the
' hidden state differs from the recorded one.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

<attBingoForm(TiposBase.Carpeta, "Carpeta", "Defina el nombre de esta carpeta del catálogo.")> _
Public Class FrmCarpetaObjeto
    Implements IBingoForm
   
    Dim Objeto As BI.Catalogos.Objeto
    Dim TabCarpetaObjeto As Catalogos.TabCarpetaObjeto
    Dim TabPermisosObjeto As Catalogos.TabPermisosObjeto
    Dim OcultoInicialmente As Boolean

    Public Sub New(ByVal miObjeto As BI.Catalogos.Objeto)

        InitializeComponent()

        Objeto = miObjeto
        TabCarpetaObjeto = New UI.Catalogos.TabCarpetaObjeto(miObjeto)
        TabPermisosObjeto = New UI.Catalogos.TabPermisosObjeto(miObjeto)

        TabDefinicion.Controls.Add(TabCarpetaObjeto)
        TabPermisos.Controls.Add(TabPermisosObjeto)

        ' This is the baseline that Aceptar compares against.
        OcultoInicialmente = Objeto.Oculto
    End Sub

    Public Function Aceptar() As Boolean Implements IBingoForm.Aceptar

        Objeto.Ocultado = TabPermisosObjeto.OcultarElemento

        If Objeto.Oculto <> OcultoInicialmente Then Objeto.Catalogo.OcultosCambiados()

        ' The hide setting has already been applied by this point, so it stays applied even when
        ' this returns False.
        Return TabCarpetaObjeto.Aceptar()
    End Function

    Public Sub Cancelar() Implements IBingoForm.Cancelar

    End Sub


   
End Class
