' Delegate signature for save events that carry SaveEventArgs.
Namespace Controls
Public Delegate Sub SaveEventHandler(sender As Object, e As SaveEventArgs)

End Namespace
