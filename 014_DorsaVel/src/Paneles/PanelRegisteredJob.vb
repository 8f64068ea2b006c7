' Dialog for giving a registered job a name and a file to run. The constructor loads the job
' through EstablecerViewModel, GuardarCambios refuses to save until both fields are filled, and
' Show reports whether the window was accepted.
Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
    Public Class PanelRegisteredJob
        Inherits PanelBase
#Region "Para PropertyGrids, grids, etc"
        <ModelProperty>
        Public Property Name As String

        <ModelProperty>
        Public Property File As IO.FileInfo

        Public ReadOnly Property JobExtensions As IEnumerable(Of FileExtensions) = {FileExtensions.Job}
#End Region
        Private Sub New(ByVal registeredJob As Object)
            MyBase.New(Literals.Job)
            InitializeComponent()
            StartSize = New System.Windows.Size(400, 100)
            IsHeightSizable = False
            IsWidthSizable = False
            AcceptIconVisible = False
            CerrarSinPreguntar = True
            EstablecerViewModel(registeredJob, False)
        End Sub

        ''' <summary>
        ''' Checks the name first, then the file; the first failing check shows its message and
        ''' returns False without calling the base save.
        ''' </summary>
        Public Overrides Function GuardarCambios() As Boolean
            If Name.IsNullOrEmpty Then
                Box(Literals.TheJobMustBeNamed)
                Return False
            End If

            If File Is Nothing Then
                Box(Literals.AFileToExecuteMustBeSelected)
                Return False
            End If

            Return MyBase.GuardarCambios
        End Function

        Public Shared Function Show(ByVal job As IRegisteredJob) As Boolean
            Return VentanaBase.MostrarVentana(New PanelRegisteredJob(job))
        End Function
    End Class
End Namespace
