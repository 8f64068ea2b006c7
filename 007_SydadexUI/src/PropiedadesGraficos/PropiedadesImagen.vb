' Image panel settings stored in a Propiedades collection keyed by property name. SizeMode is kept
' as an integer through TipoDato and BackColor as a color, and VincularA copies these values onto
' a control's same-named properties. PropiedadesParteGrafico is an abstract base whose Reset
' copies same-named properties from the object onto itself.
Imports Sydadex.BI.Aplicaciones
Imports Sydadex.BI.Recursos
Imports Sydadex.UI.Comun

Namespace PropiedadesGraficos
Friend Class PropiedadesImagen : Inherits PropiedadesPanelBase

    Public Overrides Function TipoPresentacion() As TiposPresentacion
        Return TiposPresentacion.Imagen
    End Function

    Public Sub New(ByVal p As Propiedades)
        MyBase.New(p)
    End Sub

    ''' <summary>
    ''' Defaults: the picture box sizes itself to its image, on a white background.
    ''' </summary>
    Public Sub AplicarPredeterminado()
        SizeMode = PictureBoxSizeMode.AutoSize
        BackColor = Color.White
    End Sub

    Public Property SizeMode As PictureBoxSizeMode
        Get
            Return CType(Propiedades("SizeMode").TipoDato, PictureBoxSizeMode)
        End Get
        Set(value As PictureBoxSizeMode)
            Propiedades("SizeMode").TipoDato = CInt(value)
        End Set
    End Property

    Public Property BackColor As Color
        Get
            Return Propiedades("BackColor").Color
        End Get
        Set(value As Color)
            Propiedades("BackColor").Color = value
        End Set
    End Property

    ''' <summary>
    ''' c must be a Control, since the cast fails for any other type.
    ''' </summary>
    Public Overrides Sub VincularA(c As Object)
        If c Is Nothing Then
            Throw New ArgumentNullException("c")
        End If
        UIHelpers.VincularPropiedadesHomonimas(CType(c, Control), Me)
    End Sub
End Class
''' <summary>
''' Clase base a todos los diferentes tipos de propiedades. Sirve para reutilizar código, no se puede instanciar directamente.
''' </summary>
Public MustInherit Class PropiedadesParteGrafico

    Protected Sub New()
        MyBase.New()
    End Sub

    Public Sub Reset()
        UIHelpers.CopiaPropiedadesHomonimas(Me, Me)
    End Sub

End Class
End Namespace
