' Three display modes for an instance node, split on its content property.
Namespace Controls
Public Enum InstanceNodeDisplayModes
    AllProperties
    OnlyContentProperty
    AllButContentProperty
End Enum
End Namespace
