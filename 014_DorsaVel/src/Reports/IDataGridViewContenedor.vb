' A container exposing the Visual used for adorners, and a handler for drag-over events the grid
' left unhandled.
Imports System.Windows
Imports System.Windows.Media

Namespace Reports
Public Interface IDataGridViewContenedor

    Readonly Property AdornerArea As Visual

    Sub Grid_PreviewDragOverUnHandled(sender As Object, e As DragEventArgs)

End Interface
End Namespace
