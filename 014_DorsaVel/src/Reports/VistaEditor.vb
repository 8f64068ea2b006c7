Namespace Reports
''' <summary>
''' Five choices, Design (0, the default value) through Table (4) in declaration order.
''' </summary>
Public Enum VistaEditor
    Design
    SydadexSql
    Sql
    Diagram
    Table
End Enum
End Namespace
