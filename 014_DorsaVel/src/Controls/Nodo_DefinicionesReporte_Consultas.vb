' Builds the report branch of a server tree. A folder node lists only the children that
' ShowFileDefinition on the shared ControlRegisteredServerItems lets through. A subfolder is
' listed only if at least one report anywhere beneath it passes that check. ConstructorNodos turns
' each listed child into either a folder node or a leaf node. Each leaf offers an Open command,
' which hands its report back through RaiseOpen on that same shared control.
Imports ValmeZo
Imports Sydadex.Sql

Namespace Controls
Public Class NodosQueryReportDefinitions
    Inherits NodoCarpeta

    Private ControlRegisteredServerItems As ControlRegisteredServerItems

    Private _ReportDefinition As ValmeZo.ReportDefinition
    Public ReadOnly Property ReportDefinition As ValmeZo.ReportDefinition
        Get
            Return _ReportDefinition
        End Get
    End Property

    Public Sub New(ByVal cisr As ControlRegisteredServerItems, ByVal reports As Common.ReportDefinition)
        Texto = reports.NameWithoutOrderString
        MostrarComoPadre = False
        ControlRegisteredServerItems = cisr
        _ReportDefinition = reports

        ' The lambda captures cisr, so every nested folder and leaf reports to the same control.
        ConstructorNodos = Function(item As Common.ReportDefinition)
                               Dim n As Nodo
                               If item.IsDirectory Then
                                   n = New NodosQueryReportDefinitions(cisr, item)
                               Else
                                   n = New NodoQueryReportDefinition(cisr, item)
                               End If
                               Return n
                           End Function

        ' SydadexServerItems is an iterator, so each call restarts it and applies
        ' ShowFileDefinition as it stands at that moment.
        ObtenedorHijos = Function() SydadexServerItems()
    End Sub

    Protected Iterator Function SydadexServerItems() As IEnumerable(Of Object)
        For Each item As Common.IReportDefinition In ReportDefinition.Items.EmptyIfNull()
            If item.IsDirectory Then
                ' A folder holding two hidden reports is skipped. If one of its reports is shown,
                ' the folder is kept.
                If item.AllReports().Where(AddressOf ControlRegisteredServerItems.ShowFileDefinition).IsNotNullOrEmpty Then
                    Yield item
                End If
            Else
                If ControlRegisteredServerItems.ShowFileDefinition(item) Then
                    Yield item
                End If
            End If
        Next
    End Function

End Class

Public Class NodoQueryReportDefinition
    Inherits NodoServerItemBase

    Private ReadOnly ControlItemsServidorRegistrado As ControlRegisteredServerItems
    Private ReadOnly AbrirCommand As New Comando(Common.Language.Literals.Open, AddressOf Abrir)

    Public ReadOnly Property ReportDefinition As Common.ReportDefinition
        Get
            Return CType(ServerItem, Common.ReportDefinition)
        End Get
    End Property

    Public Sub New(ByVal cisr As ControlRegisteredServerItems, ByVal rep As Common.ReportDefinition)
        ' The read-only mark setting comes from the shared control rather than a constructor
        ' argument.
        MyBase.New(rep, cisr.ShowReadOnlyMark)
        ControlItemsServidorRegistrado = cisr
        Icono = Recursos.BitmapImage("/Resources/img/16x16/document_chart.png")
        ' Open is the leaf's only command and raises the open event with this node's report.
        Comandos = {AbrirCommand}
    End Sub

    Private Sub Abrir()
        ControlItemsServidorRegistrado.RaiseOpen(ReportDefinition)
    End Sub

End Class
End Namespace
