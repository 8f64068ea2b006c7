Namespace Core

  ''' <summary>
  ''' A data-free marker for a method or property.
  ''' </summary>
  <AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
   Public NotInheritable Class SoloDisenadoresAttribute : Inherits Attribute
    Public Sub New()
    End Sub

  End Class

End Namespace
