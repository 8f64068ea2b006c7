Namespace Paneles
''' <summary>
''' Views of the SQL editor: SydadexSql, Sql or diagram.
''' </summary>
Public Enum VistasEditorSql
    SydadexSql
    Sql
    Diagram
End Enum
End Namespace
