' Shows the first indicator of a one-row DataTable as the needle of a gauge. Actualizar reads
' DataTable and ColumnsSource and sets the needle. It falls back to 0 when the value is missing.
' FlipColors swaps the red and green fills of the first and last gauge ranges. GaugeStyleType
' replaces the whole gauge model through VelocimetroFactory. Actualizar expects that model to have
' one scale with one needle.
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel.Reports
Imports DevExpress.Xpf.Gauges
Imports System.Windows.Media

Partial Public Class GaugeView
    Implements IPanelContentView

    ''' <summary>
    ''' Starts True, and nothing in this class changes it.
    ''' </summary>
    Private _UpdateOnActivateView As Boolean = True

    Public ReadOnly Property UpdateOnActivateView As Boolean Implements IPanelContentView.UpdateOnActivateView
        Get
            Return _UpdateOnActivateView
        End Get
    End Property

    ''' <summary>
    ''' Shared brushes, so every GaugeView instance paints its ranges with the same two objects.
    ''' </summary>
    Private Shared ReadOnly ColorRojoVelocimetro As SolidColorBrush = New SolidColorBrush(Color.FromRgb(213, 67, 103))
    Private Shared ReadOnly ColorVerdeVelocimetro As SolidColorBrush = New SolidColorBrush(Color.FromRgb(89, 187, 113))

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Public Shared ReadOnly DataTableProperty As DependencyProperty = _
        DependencyProperty.Register("DataTable", GetType(DataTable), GetType(GaugeView))

    Public Property DataTable As DataTable
        Get
            Return (CType(GetValue(DataTableProperty), DataTable))
        End Get
        Set(ByVal value As DataTable)
            SetValue(DataTableProperty, value)
        End Set
    End Property

    Public Shared ReadOnly ColumnsSourceProperty As DependencyProperty =
            DependencyProperty.Register("ColumnsSource", GetType(SydadexQueryColumnCollection), GetType(GaugeView))

    Public Property ColumnsSource As SydadexQueryColumnCollection
        Get
            Return GetValue(ColumnsSourceProperty)
        End Get
        Set(value As SydadexQueryColumnCollection)
            SetValue(ColumnsSourceProperty, value)
        End Set
    End Property

    Public Shared ReadOnly FlipColorsProperty As DependencyProperty = _
        DependencyProperty.Register("FlipColors", GetType(Boolean), GetType(GaugeView), New FrameworkPropertyMetadata(False, AddressOf FlipColors_Changed))

    Public Property FlipColors As Boolean
        Get
            Return (CType(GetValue(FlipColorsProperty), Boolean))
        End Get
        Set(ByVal value As Boolean)
            SetValue(FlipColorsProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Runs only when the value changes. The default is False, so the fills set in XAML stay in
    ''' place until FlipColors is first set. True puts green on the first range (0–60) and red on
    ''' the last (60–100).
    ''' </summary>
    Private Shared Sub FlipColors_Changed( _
ByVal obj As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)

        Dim control As GaugeView = DirectCast(obj, GaugeView)
        Dim NuevoValor As Boolean = CType(e.NewValue, Boolean)
        If (Not NuevoValor) Then
            control.firstGaugeRange.Fill = ColorRojoVelocimetro
            control.lastGaugeRange.Fill = ColorVerdeVelocimetro
        Else
            control.firstGaugeRange.Fill = ColorVerdeVelocimetro
            control.lastGaugeRange.Fill = ColorRojoVelocimetro
        End If
    End Sub


    Public Shared ReadOnly GaugeStyleTypeProperty As DependencyProperty =
            DependencyProperty.Register("GaugeStyleType", GetType(Type), GetType(GaugeView), New FrameworkPropertyMetadata(AddressOf GaugeStyleType_Changed))

    Public Property GaugeStyleType As Type
        Get
            Return GetValue(GaugeStyleTypeProperty)
        End Get
        Set(value As Type)
            SetValue(GaugeStyleTypeProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' A Nothing value leaves the current model unchanged. Actualizar calls Single() on the model's
    ''' scales and needles, so any model chosen here must have exactly one scale carrying exactly
    ''' one needle.
    ''' </summary>
    Private Shared Sub GaugeStyleType_Changed(ByVal obj As System.Windows.DependencyObject, ByVal e As System.Windows.DependencyPropertyChangedEventArgs)

        Dim control As GaugeView = DirectCast(obj, GaugeView)

        If (e.NewValue IsNot Nothing) Then
            control.GaugeControl.Model = VelocimetroFactory.CreateModelByStyleType(DirectCast(e.NewValue, Type))
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until both ColumnsSource and DataTable are set, so the needle keeps its last
    ''' value while either is missing.
    ''' </summary>
    Sub Actualizar() Implements IPanelContentView.Actualizar
        If ColumnsSource IsNot Nothing AndAlso DataTable IsNot Nothing Then
            ' Only the first indicator is shown. FirstOrDefault gives Nothing when there is none,
            ' and that case falls through to the 0 branch below.
            Dim ColIndicadores As QueryColumn = ColumnsSource.Indicadores.FirstOrDefault()

            Dim Needle As ArcScaleNeedle = GaugeControl.Scales.Single().Needles.Single()

            ' The needle shows a value only for exactly one row with a non-null cell. Zero rows,
            ' three rows or a DBNull cell all move the needle to 0.
            If ColIndicadores IsNot Nothing AndAlso DataTable.Rows.Count = 1 AndAlso Not DataTable.Rows(0).IsNull(ColIndicadores.AliasInterno) Then
                Needle.Value = DataTable.Rows(0).Item(ColIndicadores.AliasInterno)
            Else
                Needle.Value = 0
            End If
        End If
    End Sub


End Class
