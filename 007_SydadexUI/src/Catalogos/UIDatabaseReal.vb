' Wraps a DatabaseReal node in the UI with two actions. One refreshes its tables by discarding
' them, and the other shows its structure in a FrmDatabaseReal properties control.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Catalogos
<AttMetaClase(TiposBase.DatabaseReal)>
Friend Class UIDatabaseReal
    Inherits UIBase

    Public Function DatabaseReal() As Sydadex.BI.Recursos.DatabaseReal
        Return Me.Base
    End Function

    Sub New(miBase As Sydadex.BI.Recursos.DatabaseReal)
        MyBase.New(miBase)

        Me.AutoAcciones.EstablecerIcono16(AddressOf Actualizar, Sydadex.BI.Catalogos.Catalogo.IcoActualizar16)
    End Sub


    <Accion("Actualizar", 1)>
    Public Sub Actualizar()
        Me.DatabaseReal.OlvidarTablas()
    End Sub


    <Accion("Ver estructura", 5)>
    Public Sub VerEstructura()
        ' The properties view opens only when a structure table is available; otherwise the action
        ' does nothing.
        If DatabaseReal.EstructuraDataTable IsNot Nothing Then
            Me.AbrePropiedades()
        End If
    End Sub

    ''' <summary>
    ''' Builds the properties control around this wrapper's DatabaseReal.
    ''' </summary>
    Public Overrides Function FormPropiedades() As System.Windows.Forms.UserControl
        Return New Recursos.FrmDatabaseReal(DatabaseReal)
    End Function

End Class
End Namespace
