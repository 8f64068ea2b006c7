Namespace Core

#Region "Eventos"

  ''' <summary>
  ''' The private constructor means instances come only from Empty(), which creates a new object on
  ''' each call instead of sharing one.
  ''' </summary>
  Public NotInheritable Class SydadexEmptyEventArgs : Inherits EventArgs
    Private Sub New()
    End Sub

    Public Shared Function Empty() As SydadexEmptyEventArgs
      Return New SydadexEmptyEventArgs()
    End Function

  End Class


  ''' <summary>
  ''' Stores the child in the base Elemento. NuevoHijo is a read-only view of it, but Elemento
  ''' itself stays writable.
  ''' </summary>
  Public Class SydadexNuevoHijoEventArgs : Inherits SydadexBaseEventArgs
    Public Sub New(ByVal h As ClaseBase)
      MyBase.New(h)
    End Sub
    Public Shared Function Create(ByVal e As ClaseBase) As SydadexNuevoHijoEventArgs
      Return New SydadexNuevoHijoEventArgs(e)
    End Function
    Public ReadOnly Property NuevoHijo() As ClaseBase
      Get
        Return MyBase.Elemento
      End Get
    End Property

  End Class

  ''' <summary>
  ''' The report is fixed at construction and can only be read afterwards.
  ''' </summary>
  Public Class SydadexInformeEventArgs : Inherits EventArgs
    Public Sub New(ByVal i As Aplicaciones.Informe)
      _Informe = i
    End Sub
    Public ReadOnly Property Informe As Aplicaciones.Informe
  End Class


  ''' <summary>
  ''' The relation is set once in the constructor and can only be read afterwards.
  ''' </summary>
  Public Class SydadexRelacionEventArgs : Inherits EventArgs

    Public Sub New(ByVal r As Catalogos.Relacion)
      _Relacion = r
    End Sub

    Public ReadOnly Property Relacion As Catalogos.Relacion

  End Class


  ''' <summary>
  ''' Base event data holding one ClaseBase element. Create is a shorthand for the constructor, and
  ''' Elemento can be replaced after construction.
  ''' </summary>
  Public Class SydadexBaseEventArgs : Inherits EventArgs

    Public Shared Function Create(ByVal e As ClaseBase) As SydadexBaseEventArgs
      Return New SydadexBaseEventArgs(e)
    End Function

    Public Property Elemento As ClaseBase

    Public Sub New(ByVal e As ClaseBase)
      Elemento = e
    End Sub

  End Class

  ''' <summary>
  ''' Cancelado starts false and is writable, so any handler can set it for the code that raised the
  ''' event to read.
  ''' </summary>
  Public Class SydadexAntesEventArgs : Inherits System.EventArgs
    Public Property Cancelado As Boolean
    Public Sub New()
      Me.Cancelado = False
    End Sub
  End Class

#End Region


End Namespace
