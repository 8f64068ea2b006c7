' Roots the resource tree under the repository, creating the Tecnologias and Plantillas
' collections in the constructor with itself as their parent, so both are ready as soon as the
' object exists.
Imports Sydadex.BI.Core
Imports Sydadex.BI.Recursos.Repositorio
Imports Sydadex.BI.Repositorio

Namespace Recursos
    <AttMetaClase(TiposBase.Recursos, TiposBase.Repo)>
    Public NotInheritable Class Recursos
        Inherits ClaseBase

        Public Property Tecnologias() As Tecnologias
        Public Property Plantillas() As Plantillas

        Public Sub New(ByVal miRepo As Repo)
            MyBase.new(miRepo, Nothing)
            Nombre = "Recursos"
            Tecnologias = New Tecnologias(Me)
            Plantillas = New Plantillas(Me)
        End Sub


    End Class
End Namespace
