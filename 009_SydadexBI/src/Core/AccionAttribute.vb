Namespace Core

  ''' <summary>
  ''' Marks a method or property as a menu action, with a description, a menu group and a position.
  ''' Every constructor chains into the three-argument form, so a value that is not passed becomes
  ''' an empty group or position 0.
  ''' </summary>
  <AttributeUsage(AttributeTargets.Method Or AttributeTargets.Property)> _
   Public NotInheritable Class AccionAttribute
    Inherits Attribute

    Public Property Descripcion As String
    Public Property GrupoMenu As String
    Public Property Posicion As Integer
    Public Property EsSeparador As Boolean = False

    ''' <summary>
    ''' Builds a separator entry. The description becomes "***" and the group is empty, and
    ''' EsSeparador is set true only after the chained constructor has run.
    ''' </summary>
    Public Sub New(posicion As Integer)
      Me.New("***", "", posicion)
      EsSeparador = True
    End Sub

    Public Sub New(descripcion As String)
      Me.New(descripcion, "", 0)
    End Sub

    Public Sub New(descripcion As String, posicion As Integer)
      Me.New(descripcion, "", posicion)
    End Sub
    Public Sub New(descripcion As String, grupoMenu As String, posicion As Integer)
      _Descripcion = descripcion
      _Posicion = posicion
      _GrupoMenu = grupoMenu
    End Sub

    ''' <summary>
    ''' Returns the description, so a separator prints as "***".
    ''' </summary>
    Public Overrides Function ToString() As String
      Return Me.Descripcion
    End Function


  End Class


End Namespace
