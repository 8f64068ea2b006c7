' Wraps a Recursos.Databases node in the UI with two actions. One refreshes the database list, and
' the other opens the connection properties of the owning server's effective server.
Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.UI.Comun

Namespace Catalogos
<AttMetaClase(TiposBase.Database)>
Friend Class UIDatabase
    Inherits UIBase

    Public Function Database() As Sydadex.BI.Recursos.Databases
        Return Me.Base
    End Function

    Sub New(miBase As Sydadex.BI.Recursos.Databases)
        MyBase.New(miBase)

        Me.AutoAcciones.EstablecerIcono16(AddressOf Actualizar, Sydadex.BI.Catalogos.Catalogo.IcoActualizar16)
    End Sub

    <Accion("Actualizar", 1)>
    Public Sub Actualizar()
        Me.Database.LeerBasesDatos()
    End Sub

    <Accion("Propiedades conexión", 1)>
    Public Sub PropiedadesConexion()
        Dim serv As Sydadex.BI.Recursos.Servidor = Me.Database.Servidor
        ' Nothing happens without a server. CType throws an InvalidCastException if the effective
        ' server's UI is not a UIServidor.
        If serv IsNot Nothing Then CType(serv.ServidorEfectivo.UI, Recursos.UIServidor).PropiedadesConexion()
    End Sub

End Class
End Namespace
