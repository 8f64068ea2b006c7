Imports ValmeZo
Imports Sydadex.Sql

''' <summary>
''' The dock arrangement of a sheet: a panel, or a group of layouts side by side (Horizontal) or
''' one above the other, each with its share of the group's space.
''' </summary>
<SDL("LAYOUT")>
Public Class Layout

    Public Property Panel As DataPanel

    Public Property Items As List(Of Layout)

    Public Property Horizontal As Boolean

    Public Property Size As Double = 1

    ''' <summary>
    ''' The panels of the layout, in order, from left to right and top to bottom.
    ''' </summary>
    Public Iterator Function DataPanels() As IEnumerable(Of DataPanel)
        If Panel IsNot Nothing Then Yield Panel
        For Each item In Items.EmptyIfNull
            For Each p In item.DataPanels
                Yield p
            Next
        Next
    End Function

End Class
