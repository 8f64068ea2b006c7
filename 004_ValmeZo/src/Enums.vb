''' <summary>
''' How a geography dimension is drawn: bubbles at its latitude and longitude fields, or the shapes
''' of a map linked through its id field.
''' </summary>
Public Enum GeographyType
    None
    BubbleMap
    ShapeMap
End Enum

''' <summary>
''' Where the files of the components live: in the database, or in the App_Data folder.
''' </summary>
Public Enum ComponentsLocation
    Base
    App_Data
End Enum

''' <summary>
''' Width of a report panel.
''' </summary>
Public Enum PanelWidth
    Normal
End Enum
