Imports System.Windows.Controls
Imports ValmeZo

Namespace Controls
    ''' <summary>
    ''' Tree of the catalogs and reports of a registered server. Filter chooses which files are
    ''' shown; opening one raises Open.
    ''' </summary>
    Public Class ControlRegisteredServerItems
        Inherits TreeView

        Public Property ShowReadOnlyMark As Boolean
        Public Property Filter As Func(Of Common.ServerFileDefinition, Boolean)

        Public Event Open(definition As Common.ServerFileDefinition)

        Public Function ShowFileDefinition(item As Common.ServerFileDefinition) As Boolean
            Return Filter Is Nothing OrElse Filter.Invoke(item)
        End Function

        Public Sub RaiseOpen(definition As Common.ServerFileDefinition)
            RaiseEvent Open(definition)
        End Sub

        ''' <summary>Shows the catalogs and reports under these roots (either may be Nothing).</summary>
        Public Sub Mostrar(catalogs As Common.CatalogDefinition, reports As Common.ReportDefinition)
            Items.Clear()
            If catalogs IsNot Nothing Then Items.Add(New NodosCatalogDefinitions(Me, catalogs, ShowReadOnlyMark))
            If reports IsNot Nothing Then Items.Add(New NodosQueryReportDefinitions(Me, reports))
        End Sub

    End Class
End Namespace
