''' <summary>
''' Assembly-level tag holding one SydadexProducts value, fixed at construction.
''' </summary>
<AttributeUsage(AttributeTargets.Assembly)>
Public Class AssemblySydadexProductAttribute
    Inherits Attribute
    Public ReadOnly Product As SydadexProducts
    Public Sub New(ByVal product As SydadexProducts)
        Me.Product = product
    End Sub
End Class
