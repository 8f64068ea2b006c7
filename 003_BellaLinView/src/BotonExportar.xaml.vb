' Provides a toolbar submenu that prints or exports a target FrameworkElement under a document
' name, offering Print plus PDF, RTF, CSV, HTML, Excel, image and XPS. The Element and
' DefaultDocumentName properties on the item are copied into private fields by change callbacks,
' and every command reads those fields only when it runs. The shared constructor registers a
' custom link and link control type, so each place the item appears can carry its own Element and
' DefaultDocumentName. When the pointer enters a link, its values, or the item's values where the
' link leaves them empty, overwrite the fields. As a result, one item shown in several places acts
' on whatever the last hovered link pointed to.
Imports System.Windows
Imports ValmeZo.Language
Imports DevExpress.Xpf.Bars
Imports DorsaVel

Partial Public Class BotonExportar
    Inherits BarSubItem

    ''' <summary>
    ''' The change callback copies each new Element into ActualElement, replacing whatever a link
    ''' placed there on its last hover.
    ''' </summary>
    Public Shared ReadOnly ElementProperty As DependencyProperty = DependencyProperty.Register("Element", GetType(FrameworkElement), GetType(BotonExportar), New FrameworkPropertyMetadata(New PropertyChangedCallback(AddressOf OnElementChanged)))
    Public Shared ReadOnly DefaultDocumentNameProperty As DependencyProperty = DependencyProperty.Register("DefaultDocumentName", GetType(String), GetType(BotonExportar), New FrameworkPropertyMetadata(New PropertyChangedCallback(AddressOf OnDefaultDocumentNameChanged)))

    Private Shared Sub OnElementChanged(ByVal be As BotonExportar, ByVal e As DependencyPropertyChangedEventArgs)
        be.ActualElement = DirectCast(e.NewValue, FrameworkElement)
    End Sub

    Private Shared Sub OnDefaultDocumentNameChanged(ByVal be As BotonExportar, ByVal e As DependencyPropertyChangedEventArgs)
        ' The new document name likewise replaces the one a link set; a link's value comes back
        ' only on its next hover.
        be.ActualDocumentName = e.NewValue
    End Sub

    Public Property Element() As FrameworkElement
        Get
            Return DirectCast(GetValue(ElementProperty), FrameworkElement)
        End Get
        Set(ByVal value As FrameworkElement)
            SetValue(ElementProperty, value)
        End Set
    End Property

    Public Property DefaultDocumentName() As String
        Get
            Return GetValue(DefaultDocumentNameProperty)
        End Get
        Set(ByVal value As String)
            SetValue(DefaultDocumentNameProperty, value)
        End Set
    End Property

    Public Property ImprimirCommand As Comando
    Public Property ExportarPDFCommand As Comando
    Public Property ExportarRTFCommand As Comando
    Public Property ExportarCSVCommand As Comando
    Public Property ExportarHTMLCommand As Comando
    Public Property ExportarXLSXCommand As Comando
    Public Property ExportarImagenCommand As Comando
    Public Property ExportarXPSCommand As Comando
    ''' <summary>
    ''' ActualElement and ActualDocumentName are what the commands actually use; they have two
    ''' writers, the property callbacks and the link control's hover, and the most recent write
    ''' wins.
    ''' </summary>
    Private ActualElement As FrameworkElement
    Private ActualDocumentName As String

    ''' <summary>
    ''' The commands exist before InitializeComponent, and each closure captures the instance rather
    ''' than the current values, so setting Element later still reaches them.
    ''' </summary>
    Public Sub New()
        ImprimirCommand = New Comando(Literals.Print, Sub() Exportacion.Imprimir(ActualElement, ActualDocumentName))
        ExportarPDFCommand = New Comando("PDF", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Pdf, ActualDocumentName, True))
        ExportarRTFCommand = New Comando("RTF", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Rtf, ActualDocumentName, True))
        ExportarCSVCommand = New Comando("CSV", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Csv, ActualDocumentName, True))
        ExportarHTMLCommand = New Comando("HTML", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Html, ActualDocumentName, True))
        ExportarXLSXCommand = New Comando("Excel", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Excel, ActualDocumentName, True))
        ExportarImagenCommand = New Comando(Literals.Image, Sub() Exportacion.Exportar(ActualElement, ExportTypes.Image, ActualDocumentName, True))
        ExportarXPSCommand = New Comando("XPS", Sub() Exportacion.Exportar(ActualElement, ExportTypes.Xps, ActualDocumentName, True))
        InitializeComponent()
        ' Content is set after InitializeComponent, so this caption takes effect over any caption
        ' assigned during initialization.
        Content = Literals.Export
        ' The submenu offers the print and each export of the element.
        For Each item In {ImprimirCommand, ExportarPDFCommand, ExportarRTFCommand, ExportarCSVCommand, ExportarHTMLCommand, ExportarXLSXCommand, ExportarImagenCommand, ExportarXPSCommand}.CreateBarItems()
            Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Creates the visual control for a BotonExportarLink; the registrations in the shared
    ''' constructor guarantee the Item and Link casts below succeed.
    ''' </summary>
    Private Class BotonExportarLinkControl
        Inherits BarSubItemLinkControl

        Public ReadOnly Property BotonExportar As BotonExportar
            Get
                Return DirectCast(Item, BotonExportar)
            End Get
        End Property

        Public ReadOnly Property LinkExportar As BotonExportarLink
            Get
                Return DirectCast(Link, BotonExportarLink)
            End Get
        End Property

        Protected Overrides Sub OnMouseEnter(ByVal e As System.Windows.Input.MouseEventArgs)
            ' A link's own value wins when it is not Nothing. For example, a link with Element A
            ' on an item with Element B exports A, while a link with no Element exports B. The
            ' fields are set before the base hover handling runs.
            BotonExportar.ActualDocumentName = If(LinkExportar.DefaultDocumentName IsNot Nothing, LinkExportar.DefaultDocumentName, BotonExportar.DefaultDocumentName)
            BotonExportar.ActualElement = If(LinkExportar.Element IsNot Nothing, LinkExportar.Element, BotonExportar.Element)

            MyBase.OnMouseEnter(e)
        End Sub

    End Class

    Shared Sub New()
        ' These two registrations make the bars framework build a BotonExportarLink for every
        ' BotonExportar and a BotonExportarLinkControl for every such link; the casts in the link
        ' control depend on them.
        BarItemLinkCreator.Default.RegisterObject(GetType(BotonExportar), GetType(BotonExportarLink), Function(x) New BotonExportarLink())
        BarItemLinkControlCreator.Default.RegisterObject(GetType(BotonExportarLink), GetType(BotonExportarLinkControl), Function(x) New BotonExportarLinkControl())
    End Sub

End Class

''' <summary>
''' Gives each placement its own optional target and name; they have no change callbacks and are
''' read only when the pointer enters the link.
''' </summary>
Public Class BotonExportarLink : Inherits DevExpress.Xpf.Bars.BarSubItemLink

    Public Shared ReadOnly ElementProperty As DependencyProperty = DependencyProperty.Register("Element", GetType(FrameworkElement), GetType(BotonExportarLink))
    Public Shared ReadOnly DefaultDocumentNameProperty As DependencyProperty = DependencyProperty.Register("DefaultDocumentName", GetType(String), GetType(BotonExportarLink))

    Public Property Element() As FrameworkElement
        Get
            Return DirectCast(GetValue(ElementProperty), FrameworkElement)
        End Get
        Set(ByVal value As FrameworkElement)
            SetValue(ElementProperty, value)
        End Set
    End Property

    Public Property DefaultDocumentName() As String
        Get
            Return GetValue(DefaultDocumentNameProperty)
        End Get
        Set(ByVal value As String)
            SetValue(DefaultDocumentNameProperty, value)
        End Set
    End Property

End Class
