''' <summary>
''' Copy formats: everything, or only the image, HTML or text.
''' </summary>
Public Enum CopyTypes
    All
    Image
    Html
    Text
End Enum
