' Attribute classes that can be placed on methods and properties to carry menu and visibility
' metadata. MenuAttribute is an abstract base that holds a Group string, and each sealed Grupo*
' subclass fixes that string through its parameterless constructor. BotonAttribute stands apart
' and carries an integer position. The remaining classes hold no data, so only their presence on a
' member matters.
Namespace Core

''' <summary>
''' MustInherit with a Protected constructor, so a Group value can only come from a subclass,
''' although the public setter still lets the value be changed after construction.
''' </summary>
<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public MustInherit Class MenuAttribute
   Inherits Attribute

   Public Property Group As String

   Protected Sub New(ByVal miGroup As String)
      Group = miGroup
   End Sub

End Class

''' <summary>
''' Inherits Attribute directly rather than MenuAttribute, so a member can carry a position together
''' with one of the group attributes.
''' </summary>
<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public Class BotonAttribute
   Inherits Attribute

   Public Sub New(posicion As Integer)
      Me.Posicion = posicion
   End Sub


   Public Property Posicion As Integer
End Class

''' <summary>
''' The group attributes differ only in the literal each one passes to MenuAttribute. Since
''' AllowMultiple is left at its default of False, a member can carry each of them at most once.
''' </summary>
<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoComplementosAttribute
   Inherits MenuAttribute

   Public Sub New()
      MyBase.New("Complementos")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoArchivoAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Archivo")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoImprimirAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Imprimir")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoAdministracionAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Administración")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoCatalogoAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Catálogo")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoAplicacionAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Aplicación")
   End Sub
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class GrupoBetaAttribute
   Inherits MenuAttribute
   Public Sub New()
      MyBase.New("Beta")
   End Sub
End Class


'Indica que un elemento de menú solo se mostrará cuando estemos conectados a un servidor
<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class SoloServidorAttribute
   Inherits Attribute
End Class

''' <summary>
''' This marker and the two below carry no properties, so code that reads them can only test whether
''' they are present.
''' </summary>
<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class BetaAttribute
   Inherits Attribute
End Class



<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class SiempreOcultoAttribute
   Inherits Attribute
End Class

<AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
Public NotInheritable Class ExcelVisibleAttribute
   Inherits Attribute
End Class

End Namespace
