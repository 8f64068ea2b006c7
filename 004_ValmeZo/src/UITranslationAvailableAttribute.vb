''' <summary>
''' Marker attribute with no data; only its presence on a target is detectable.
''' </summary>
Public Class UITranslationAvailableAttribute
    Inherits Attribute
    Sub New()
    End Sub
End Class
