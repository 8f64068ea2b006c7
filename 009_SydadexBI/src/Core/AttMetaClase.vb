Namespace Core

  <AttributeUsage(AttributeTargets.Class)> _
   Public NotInheritable Class AttMetaClase : Inherits Attribute

    Public ReadOnly Property TipoBase As TiposBase
    Public ReadOnly Property TipoPadre As TiposBase
    Public ReadOnly Property EsClaseBase As Boolean

    ''' <summary>
    ''' Leaves TipoPadre at its enum default and EsClaseBase false.
    ''' </summary>
    Public Sub New(ByVal tipoBase As TiposBase)
      Me._TipoBase = tipoBase
      Me._EsClaseBase = False
    End Sub
    ''' <summary>
    ''' Passing a parent type is the only way EsClaseBase becomes true.
    ''' </summary>
    Public Sub New(ByVal tipoBase As TiposBase, ByVal tipoPadre As TiposBase)
      Me._TipoBase = tipoBase
      Me._TipoPadre = tipoPadre
      _EsClaseBase = True
    End Sub

  End Class

End Namespace
