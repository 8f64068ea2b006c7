' A control that fills a DataObject itself for the requested copy type.
Imports System.Windows

Namespace Reports
Public Interface ICustomCopy
    Sub Copiar(obj As DataObject, copyType As Wpf.CopyTypes)

End Interface
End Namespace
