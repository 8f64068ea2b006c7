' Delegate for drop events that receives a single untyped Object.
Imports System.Diagnostics.CodeAnalysis

<SuppressMessage("Microsoft.Design", "CA1003")>
Public Delegate Sub DropEventHandler(obj As Object)
