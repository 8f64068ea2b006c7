Imports Sydadex.BI
Imports Sydadex.BI.Core
Imports Sydadex.BI.Consultas
Imports Sydadex.BI.DatosPersistentes
Imports Sydadex.UI.Comun

Namespace Consultas
''' <summary>
''' Presentation wrapper for the query collection. It only exposes the typed Base and adds no
''' actions.
''' </summary>
<AttMetaClase(TiposBase.Consultas)>
Friend Class UIConsultas
    Inherits UIBase 'Clase base de la que deben heredar las clase de presentación en el cliente

    Public Function Consultas() As Sydadex.BI.Consultas.Consultas
        Return CType(Base, Sydadex.BI.Consultas.Consultas)
    End Function

#Region "Acciones"

    Public Sub New(ByVal miBase As Sydadex.BI.Consultas.Consultas)

        MyBase.New(miBase)

    End Sub

#End Region

End Class
End Namespace
