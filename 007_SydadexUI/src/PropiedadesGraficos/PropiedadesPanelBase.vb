' Holds a Propiedades object behind an abstract class that reports its presentation type, and
' provides a factory that chooses the concrete subclass for a given presentation type. Callers
' must handle Nothing from CreaPropiedadesPanelBase before calling VincularA.
Imports System.ComponentModel
Imports Sydadex.BI.Aplicaciones
Imports Recursos = Sydadex.BI.Recursos

Namespace PropiedadesGraficos
	<CLSCompliant(False)>
	Friend MustInherit Class PropiedadesPanelBase

		''' <summary>
		''' Hidden from property grids that honour Browsable.
		''' </summary>
		<Browsable(False)>
		Public Property Propiedades As BI.Recursos.Propiedades

		Public MustOverride Function TipoPresentacion() As TiposPresentacion

		Protected Sub New(p As BI.Recursos.Propiedades)
			Propiedades = p
		End Sub

		Public Overridable Sub VincularA(c As Object) 'Do nothing

		End Sub

	End Class

	Friend NotInheritable Class VinculadorPropiedades
		''' <summary>
		''' The private constructor blocks instances, so only the shared factory is used.
		''' </summary>
		Private Sub New()

		End Sub

		Public Shared Function CreaPropiedadesPanelBase(t As TiposPresentacion, p As BI.Recursos.Propiedades) As PropiedadesPanelBase
			Select Case t
				Case TiposPresentacion.Tabla
					Return New PropiedadesGrid(p)

				Case TiposPresentacion.Grafico
					Return New PropiedadesGrafico(p)

				Case TiposPresentacion.Medidor
					Return New PropiedadesMedidor(p)

				Case TiposPresentacion.Imagen
					Return New PropiedadesImagen(p)

				Case TiposPresentacion.Arbol
					Return New PropiedadesArbol(p)

				Case TiposPresentacion.Formulario

					Return New PropiedadesForm(p)

				Case TiposPresentacion.Web
					Return New PropiedadesWeb(p)

				' QBasic yields Nothing without any message, unlike the Case Else path.
				Case TiposPresentacion.QBasic
					Return Nothing

				Case Else
					Comun.Box.MensajeInfo("Formulario no preparado para este tipo de plantilla")
					Return Nothing
			End Select

		End Function
	End Class
End Namespace
