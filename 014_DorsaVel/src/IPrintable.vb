' Printing contracts: one supplies a DevExpress LinkBase to print, and the other claims chosen
' ExportTypes and writes them to a file itself.
Imports ValmeZo
Imports DevExpress.Xpf.Printing

Public Interface IPrintable
    Function PrintableLink() As LinkBase
End Interface

Public Interface IPrintableWithCustomExport
    Function IsCustomPrintableForType(exportType As ExportTypes) As Boolean
    Sub CustomExport(exportType As ExportTypes, file As IO.FileInfo)
End Interface
