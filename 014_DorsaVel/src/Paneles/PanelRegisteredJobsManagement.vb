' Opens a job manager window that shows the registered jobs from JobsConfiguration as a
' NodeRegisteredJobs tree. The constructor builds the tree from the SydadexClone of the registered
' jobs, treating a missing list as empty, then binds the panel through a Clon of itself. Create
' returns that panel without showing it, and Show displays it.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
    Partial Public Class PanelRegisteredJobsManagement
        Inherits PanelBase

#Region "Para el DataContext"
        Public ReadOnly Property ShowStatusBar As Boolean
            Get
                ' True only when the entry assembly's product is SydadexETL.
                Return EntryAssembly.Product = SydadexProducts.SydadexETL
            End Get
        End Property

        Public Property ShowHelpButton As Boolean

        Public ReadOnly Property NodeJobs As NodeRegisteredJobs
#End Region

#Region "Inicializar"
        Private Sub New(ByVal showHelpButton As Boolean)
            MyBase.New(Literals.JobManager)
            InitializeComponent()
            Me.ShowHelpButton = showHelpButton
            '---------------------------------------------
            ' Generar los raiz
            '---------------------------------------------
            _NodeJobs = New NodeRegisteredJobs(JobsConfiguration.
            RegisteredJobs.EmptyIfNull.SydadexClone.ToList)
            '---------------------------------------------
            ' Establecer las propiedades del Panel
            '---------------------------------------------
            StartSize = New System.Windows.Size(300, 400)
            DataContext = New Clon(Me)
            MostrarBtnAceptar = False
            MostrarBtnCancelar = False
            BtnAceptarSoloCierra = True
            CerrarSinPreguntar = True
            Modificado = True
        End Sub

        Public Shared Function Create(ByVal showHelpButton As Boolean) As PanelRegisteredJobsManagement
            Return New PanelRegisteredJobsManagement(showHelpButton)
        End Function


        ''' <summary>
        ''' The result of MostrarVentana is ignored, since the window shows neither an accept nor a
        ''' cancel button.
        ''' </summary>
        Public Shared Sub Show(ByVal showHelpButton As Boolean)
            VentanaBase.MostrarVentana(Create(showHelpButton))
        End Sub
#End Region

    End Class
End Namespace
