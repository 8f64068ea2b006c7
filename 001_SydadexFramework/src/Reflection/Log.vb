Imports System.Linq

Namespace Reflection
''' <summary>
''' Sistema de Logs para SydadexLibs
''' </summary>
Public Class Log

    ''' <summary>
    ''' Top-level lines. Nested lines are reached through each LineaLog.
    ''' </summary>
    Friend ListaLog As New List(Of LineaLog)
    Friend LineaActual As LineaLog

    Public Property ExcepcionGrave As Boolean = False

    Public Function TextoLog() As String
        Dim sb As New Text.StringBuilder
        For Each ll In ListaLog
            ' Every text line of each entry is prefixed with "-- ".
            ll.TextoLog.Lineas.ToList.ForEach(Sub(l) sb.AppendLine("-- " & l))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Devuelve todas las líneas de log
    ''' </summary>
    ''' <remarks>Pensada para el soporte remoto</remarks>
    Public Function TodasLasLineas() As IEnumerable(Of LineaLog)
        Dim todas As New List(Of LineaLog)
        For Each l In ListaLog
            todas.Add(l)
            ' Each top-level line is followed by what its own TodasLasLineas returns.
            todas.AddRange(l.TodasLasLineas())
        Next
        Return todas
    End Function

    ''' <summary>
    ''' Agregar un nuevo Log
    ''' </summary>
    ''' <param name="s">Descripcion del Log</param>
    ''' <param name="arg0">Parámetros adicionales</param>
    ''' <param name="arg1">Parámetros adicionales</param>
    Public Overloads Sub AgregarLog(s As String, arg0 As Object, arg1 As Object)
        ' Braces in s are format placeholders. Literal braces must be doubled, or String.Format
        ' throws.
        AgregarLog(String.Format(s, arg0, arg1))
    End Sub

    Public Overloads Sub AgregarLog(s As String, arg0 As Object)
        AgregarLog(String.Format(s, arg0))
    End Sub

    Public Overloads Sub AgregarLog(s As String)
        ' The new line is not kept here, so only what the LineaLog constructor does with Me and
        ' LineaActual takes effect.
        Dim ll As New LineaLog(Me, LineaActual, s)
    End Sub

    ''' <summary>
    ''' Iniciar un Proceso dentro del Log, esto agrupa el resto de líneas de log dentro de este proceso
    ''' </summary>
    ''' <param name="s">Descripción</param>
    Public Function IniciaProceso(s As String) As LineaLog
        ' The new line stays current until its Fin makes its parent current again.
        LineaActual = New LineaLog(Me, LineaActual, s)
        Return LineaActual
    End Function


End Class
End Namespace
