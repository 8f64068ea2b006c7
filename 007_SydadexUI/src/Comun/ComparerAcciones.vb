' Orders AutoAccion items by Posicion, then breaks ties by DescripcionAccion, for use by any sort
' that takes an IComparer.
Namespace Comun
    Friend Class ComparerAcciones
        Implements Generic.IComparer(Of AutoAccion)

        ''' <summary>
        ''' Multiplies each nonzero result, so its sign sets ascending or descending order; it is 1
        ''' here.
        ''' </summary>
        Private Orden As Integer = 1

        Public Sub New()
            Orden = 1
        End Sub

        Public Function Compare(x As AutoAccion, y As AutoAccion) As Integer _
            Implements System.Collections.Generic.IComparer(Of AutoAccion).Compare

            ' Null items throw rather than sorting first.
            If x Is Nothing Then Throw New ArgumentNullException("x")
            If y Is Nothing Then Throw New ArgumentNullException("y")

            If x.Posicion < y.Posicion Then
                Return -1 * Orden
            ElseIf x.Posicion > y.Posicion Then
                Return 1 * Orden
            ElseIf x.DescripcionAccion < y.DescripcionAccion Then
                Return -1 * Orden
            ElseIf x.DescripcionAccion > y.DescripcionAccion Then
                Return 1 * Orden
            End If

            ' Equal Posicion and DescripcionAccion give 0.
            Return 0
        End Function
    End Class
End Namespace
