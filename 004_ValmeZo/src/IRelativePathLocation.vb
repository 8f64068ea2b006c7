''' <summary>
''' Adds a settable Path string to what ILocation already exposes.
''' </summary>
Public Interface IRelativePathLocation
    Inherits ILocation

    Property Path As String

End Interface
