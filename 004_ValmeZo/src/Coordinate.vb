Imports System.Data.Common

Public Class Coordinate
    Property Name As String
    Property Latitude As Double?
    Property Longitude As Double?
    Property MapId As String

    ''' <summary>
    ''' The row must have Name, Latitude, Longitude and MapId columns. Null coordinates and MapId
    ''' stay Nothing, while a null Name becomes an empty string through DBNull.ToString.
    ''' </summary>
    Sub New(ByVal row As DataRow)
        Me.Name = row("Name").ToString
        If Not row.IsNull("Latitude") Then
            Me.Latitude = CDbl(row("Latitude"))
        End If
        If Not row.IsNull("Longitude") Then
            Me.Longitude = CDbl(row("Longitude"))
        End If
        If Not row.IsNull("MapId") Then
            Me.MapId = CStr(row("MapId"))
        End If
    End Sub
End Class
