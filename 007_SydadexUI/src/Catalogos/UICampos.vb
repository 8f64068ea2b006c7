' Connects a field collection to the catalog UI with one command, which adds a field named "Nuevo
' campo".
Imports Bingo.UI.ControlesComplejos
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Catalogos
Imports System.Windows.Forms
Imports Sydadex.BI
Imports Bingo

Namespace Catalogos

    <AttMetaClase(TiposBase.Campos)> _
    Friend Class UICampos
        Inherits UIBase

        Function Campos() As BI.Catalogos.Campos
            Return CType(Base, BI.Catalogos.Campos)
        End Function

        Sub New(ByVal miBase As BI.Catalogos.Campos)
            MyBase.New(miBase)
        End Sub

        <Accion("Nuevo campo", 1)> Public Sub NuevoCampo()
            Dim eje As Campo = Campos.NuevoCampo("Nuevo campo")
            ' The added field is deleted again if its properties editor returns False.
            If Not eje.UI.AbrirPropiedades Then eje.EliminaElemento()
        End Sub

    End Class
End Namespace
