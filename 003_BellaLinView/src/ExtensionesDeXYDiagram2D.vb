' Extension helpers that set the label text patterns and titles of a 2D XY chart's axes from a
' query column's format and alias. Diagram-level overloads resolve ActualAxisX or ActualAxisY and
' pass that axis to the axis-level overloads. The combined methods run the format step and then
' the title step.
Imports DevExpress.Xpf.Charts
Imports ObviDex
Imports ValmeZo

Module ExtensionesDeXYDiagram2D

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoYTituloEjeY(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerFormatoEjeY(diagram, col)
    EstablecerTituloEjeY(diagram, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoEjeY(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerFormatoEjeY(diagram.ActualAxisY, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerTituloEjeY(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerTituloEje(diagram.ActualAxisY, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoEjeY(axisY As AxisY2D, col As SydadexQueryColumn)
    ' Doubled braces are literal in the interpolated string, so a StringFormat of N2 yields the
    ' pattern {A:N2}.
    axisY.Label = New AxisLabel With {
    .TextPattern = $"{{A:{col.StringFormat}}}"
  }
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoYTituloEjeX(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerFormatoEjeX(diagram, col)
    EstablecerTituloEjeX(diagram, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerTituloEjeX(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerTituloEje(diagram.ActualAxisX, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoEjeX(diagram As XYDiagram2D, col As SydadexQueryColumn)
    EstablecerFormatoEjeX(diagram.ActualAxisX, col)
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerFormatoEjeX(axisX As AxisX2D, col As SydadexQueryColumn)
    ' A new AxisLabel replaces any earlier one; with no column, the pattern is the raw value {V}
    ' with no format.
    axisX.Label = New AxisLabel
    If col Is Nothing Then
      axisX.Label.TextPattern = "{V}"
    Else
      axisX.Label.TextPattern = $"{{V:{col.StringFormat}}}"
    End If
  End Sub

  <System.Runtime.CompilerServices.Extension()>
  Public Sub EstablecerTituloEje(axis As Axis2D, col As SydadexQueryColumn)
    ' A null column assigns Nothing, which clears any existing title instead of leaving it in
    ' place.
    Dim title As AxisTitle = Nothing
    If col IsNot Nothing Then
      title = New AxisTitle With {
            .Content = col.Alias
          }
    End If
    axis.Title = title
  End Sub

End Module
