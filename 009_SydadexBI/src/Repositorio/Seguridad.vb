' Defines a repository's security node, which sets its own name and owns a user collection.
Imports Sydadex.BI.Core

Namespace Repositorio

<AttMetaClase(TiposBase.Seguridad, TiposBase.Repo)>
Public NotInheritable Class Seguridad : Inherits ClaseBase

      Public Property Usuarios As Usuarios

      Public Sub New(ByVal miRepo As Repo)
         MyBase.New(miRepo, Nothing)
         nombre = "Seguridad"

         ' The user collection gets this node as its owner, after the name has been set.
         Usuarios = New Usuarios(Me)
      End Sub

   End Class

End Namespace
