Namespace Core

  ''' <summary>
  ''' Applies to fields and holds a description plus an optional TipoSuperGrupo.
  ''' </summary>
  <AttributeUsage(AttributeTargets.Field)> _
   Public NotInheritable Class GrupoRestriccionAttribute : Inherits Attribute


    Public ReadOnly Property Descripcion() As String
      Get
        Return _Descripcion
      End Get
    End Property
    Private _Descripcion As String

    Public ReadOnly Property SuperGrupo As TipoSuperGrupo
      Get
        Return _superGrupo
      End Get
    End Property
    Public Property SinSuperGrupo As Boolean

    Private _superGrupo As TipoSuperGrupo

    ''' <summary>
    ''' SinSuperGrupo is true here and SuperGrupo keeps the enum default, so readers must check
    ''' SinSuperGrupo before trusting SuperGrupo.
    ''' </summary>
    Public Sub New(ByVal descripcion As String)
      _Descripcion = descripcion
      SinSuperGrupo = True
    End Sub
    ''' <summary>
    ''' The only constructor that clears SinSuperGrupo and stores a super group.
    ''' </summary>
    Public Sub New(ByVal superGrupo As TipoSuperGrupo, ByVal descripcion As String)
      _Descripcion = descripcion
      SinSuperGrupo = False
      _superGrupo = superGrupo
    End Sub

  End Class

End Namespace
