Namespace Reports
''' <summary>
''' Three choices, Properties, SQL and Diagram, numbered 0 to 2 in that order.
''' </summary>
Public Enum CubePropertiesView
    Properties
    SQL
    Diagram
End Enum
End Namespace
