Imports Sydadex.Sql

''' <summary>
''' Holds one SydadexFila per row, in the table's row order.
''' </summary>
Public Class SydadexTabla
  Inherits List(Of Object)
  Public Property DataTable As DataTable

  Public Sub New(table As DataTable)
    Me.DataTable = table
    For Each o As DataRow In table.Rows
      Me.Add(New SydadexFila(o))
    Next
  End Sub

End Class
