Imports DevExpress.Xpf.Charts

''' <summary>
''' The colours of the tree map, taken from the panel's palette.
''' </summary>
Partial Public Class TreeMapView

    Public ReadOnly Property CustomPalette As New CustomPalette

End Class
