Imports System.Windows.Forms
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun
Imports Sydadex.BI.Repositorio

Namespace Aplicaciones
''' <summary>
''' UI wrapper for Dependencia, with actions to open properties and to delete.
''' </summary>
<AttMetaClase(TiposBase.Dependencia)> Class UIDependencia
    Inherits UIBase

    ''' <summary>
    ''' Gives Base back typed as Dependencia, so FormPropiedades can hand the wrapped object to its
    ''' editor.
    ''' </summary>
    Public Function Dependencia() As Dependencia
        Return Base
    End Function

    Public Sub New(ByVal miBase As Dependencia)
        MyBase.New(miBase)
    End Sub

    ''' <summary>
    ''' Ties an icon to each of the two Accion methods below, matched by delegate, so each action
    ''' appears with its icon.
    ''' </summary>
    Public Overrides Sub PostConstructor()
        Me.AutoAcciones.EstablecerIcono(AddressOf AbrirPropiedades, Repo.IcoPropiedades16)
        Me.AutoAcciones.EstablecerIcono(AddressOf EliminaElemento, Repo.IcoEliminar16)
    End Sub

    ''' <summary>
    ''' Builds a new FrmDependencia bound to the wrapped Dependencia on each call.
    ''' </summary>
    Public Overrides Function FormPropiedades() As UserControl
        Return New FrmDependencia(Me.Dependencia)
    End Function

    ''' <summary>
    ''' Action ordered first, labelled Propiedades; the work is done by AbrePropiedades.
    ''' </summary>
    <Accion("Propiedades", 1)> Public Sub AbrirPropiedades()
        AbrePropiedades()
    End Sub

    ''' <summary>
    ''' Action ordered second, labelled Eliminar; the deletion is carried out by Base.
    ''' </summary>
    <Accion("Eliminar", 2)> Public Sub EliminaElemento()
        ' Deletes at once, with no confirmation.
        Me.Base.EliminaElemento()
    End Sub

End Class
End Namespace
