' Column property pages, and a view that reports its selected QueryColumn items.
Imports ValmeZo
Imports DorsaVel.Reports

Namespace Reports
Public Enum VistasPropiedadesColumna
    General
    Format
    ColumnFormat
    DataInput
End Enum

Public Interface IColumnView
    Function ColumnasSeleccionadas() As IEnumerable(Of QueryColumn)
End Interface
End Namespace
