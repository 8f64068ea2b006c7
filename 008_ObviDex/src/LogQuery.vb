' Holds the state of one query run: its sheet, panel, columns, two SQL texts, catalog, timing, row
' count and outcome. Cancelar sets the end time, marks the run cancelled and signals the token
' that callers get from Token. Ejecutando stays true until an exception, cancellation or
' completion is recorded.
Option Explicit On
Option Strict On

Imports System.Threading
Imports ValmeZo

Public Class LogQuery

Public Property NombreHoja As String
Public Property NombrePanel As String
Public Property Columnas As String

Public Property SQL As String '-- El de Sydadex4 
Public Property SydadexSql As String '-- El de Sydadex6

Public Property Catalog As ICommonCatalog

Public Property FechaInicio As Date
Public Property FechaFin As Date
Public Property NumRegistros As Integer
Public Property Cancelado As Boolean = False
Public Property Caducado As Boolean = False
Public Property Ejecutado As Boolean = False
Public Property Excepcion As Exception

''' <summary>
''' Each instance has its own source, and a cancelled token stays cancelled.
''' </summary>
Private ReadOnly CancellationSource As New CancellationTokenSource

Public Sub Cancelar()
Me.FechaFin = Date.Now
Me.Cancelado = True
Me.CancellationSource.Cancel()
End Sub

Public ReadOnly Property Token As CancellationToken
Get
Return CancellationSource.Token
End Get
End Property

Public ReadOnly Property DuracionSegundos As Double
Get
' Fractional seconds, so 2500 ms gives 2.5; this is meaningful only once both dates are set.
Return FechaFin.Subtract(FechaInicio).TotalMilliseconds / 1000
End Get
End Property

Public ReadOnly Property Ejecutando As Boolean
Get
Return Excepcion Is Nothing AndAlso Not Cancelado AndAlso Not Ejecutado
End Get
End Property

End Class
