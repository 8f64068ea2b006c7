' Connects a table field (Campo) to the catalog UI. Its commands open its properties, show its
' values in FrmDataProfiling, or delete it, and PostConstructor puts icons on the properties and
' delete commands.
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI


Namespace Catalogos

    <AttMetaClase(TiposBase.Campo)> _
    Friend Class UICampo
        Inherits UIBase

        Function Campo() As BI.Catalogos.Campo
            Return CType(Base, BI.Catalogos.Campo)
        End Function

        Sub New(ByVal miBase As BI.Catalogos.Campo)
            MyBase.New(miBase)
        End Sub

        Overrides Sub PostConstructor()
            Me.AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, BI.Repositorio.Repo.IcoPropiedades16)
            Me.AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, BI.Repositorio.Repo.IcoEliminar16)
        End Sub

        Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
            Return New FrmCampo(Campo)
        End Function

        <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
            AbrePropiedades()
        End Sub

        <Accion("Ver valores", 2)> Public Sub DataProfiling()
            ' The profiling form is disposed as soon as FrmBasico.Abrir returns.
            Using f As New FrmDataProfiling
                f.Cargar(Campo)
                Sydadex.UI.Comun.FrmBasico.Abrir(f, Campo)
            End Using
        End Sub


        <Accion("Eliminar", 3)> Public Sub EliminaElemento()
            Base.EliminaElemento()
        End Sub

        Public Overrides Sub Test()
            ' Only the last field of its table is tested, and never when the table's catalog is a
            ' cube. The profiling form is loaded and disposed without being shown.
            If Campo Is Campo.Tabla.Campos.Last AndAlso Not Campo.Tabla.Catalogo.EsCubo Then
                Using f As New FrmDataProfiling
                    f.Cargar(Campo)
                End Using
            End If
        End Sub
    End Class
End Namespace
