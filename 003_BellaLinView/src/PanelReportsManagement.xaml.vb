' Dialog for rearranging a dashboard's reports as a sortable list. The private constructor binds
' the dashboard as view model and hands this panel, through its ISortableListControl DataTarget,
' plus the reportList control to a SortableListHelper. ShowDialog is the only way to open it. The
' panel starts marked as modified and closes without asking.
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Paneles
Imports DevExpress.Xpf.Docking

Public Class PanelReportsManagement
    Inherits PanelBase
    Implements ISortableListControl(Of IReport)

    Private _Reports As ObjectModel.ObservableCollection(Of IReport)

    <ModelProperty>
    Public Property DataTarget As ObjectModel.ObservableCollection(Of IReport) Implements ISortableListControl(Of IReport).DataTarget
        Get
            Return _Reports
        End Get
        Set(value As ObjectModel.ObservableCollection(Of IReport))
            _Reports = value
        End Set
    End Property

    Private _SelectedReport As Report

    Public Property SelectedReport As Report
        Get
            Return _SelectedReport
        End Get
        Set(value As Report)
            _SelectedReport = value
        End Set
    End Property

    Private ReadOnly Dashboard As Dashboard

    Private Sub New(dashboard As Dashboard)
        MyBase.New(Common.Language.Literals.ReportManager)
        InitializeComponent()
        Me.Dashboard = dashboard
        Me.EstablecerViewModel(dashboard, False)
        ' The helper is constructed but never stored in a field; it receives the panel and the
        ' reportList control.
        Dim sHelper As New SortableListHelper(Of IReport)(Me, Me.reportList)
        AcceptIconVisible = False
        MostrarBtnCancelar = False
        CerrarSinPreguntar = True
        Modificado = True
    End Sub


    ''' <summary>
    ''' Returns whatever VentanaBase.MostrarVentana returns for the shown window.
    ''' </summary>
    Public Shared Function ShowDialog(dashboard As Dashboard) As Boolean
        Dim ventana As New PanelReportsManagement(dashboard)
        Return VentanaBase.MostrarVentana(ventana)
    End Function
End Class
