Namespace General
    Public Class Quality


        ''' <summary>
        ''' Throws an SydadexException with descError when the condition is false. Otherwise it does
        ''' nothing.
        ''' </summary>
        Public Shared Sub Assert(condicion As Boolean, descError As String)
            If Not condicion Then
                Throw New SydadexException(descError)
            End If
        End Sub

        Public Shared Sub NotNull(obj As Object, descError As String)
            Quality.Assert(obj IsNot Nothing, descError)
        End Sub

    End Class
End Namespace
