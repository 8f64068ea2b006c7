Imports Sydadex.BI.Repositorio

Namespace Core
  ''' <summary>
  ''' Indica que solo se podr¿ acceder al m¿todo si el repositorio ha sido abierto desde un contexto MultiAplicaci¿n
  ''' </summary>
  ''' <remarks></remarks>
  <AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
   Public NotInheritable Class SoloModoMultiAplicacion : Inherits Attribute
    Public Sub New()
    End Sub
  End Class

End Namespace
