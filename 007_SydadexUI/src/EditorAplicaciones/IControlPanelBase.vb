' Contract for panel controls: they raise events for structure and selection changes, painting,
' dependency drag-and-drop and unexpected errors, refresh from a TareaQuery through Actualizar,
' and expose a Control through ControlVinculable.
Imports Sydadex.BI.Consultas


Namespace EditorAplicaciones
Friend Interface IControlPanelBase
    Event EstructuraCambiada(sender As Object)
    Event SeleccionCambiada(sender As Object)
    Event Pintando(sender As Object)
    Event DragOverDependencia(sender As Object, e As System.Windows.Forms.DragEventArgs)
    Event BeginDragDependencia(ByVal sender As Object, e As System.Windows.Forms.MouseEventArgs)
    Event ErrorInesperado(sender As Object, e As Exception)
    Event DropDependencia(sender As Object, e As System.Windows.Forms.DragEventArgs)
    Sub Actualizar(q As TareaQuery)
    Sub Copiar()
    ReadOnly Property ControlVinculable As Control
End Interface
End Namespace
