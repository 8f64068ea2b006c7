' Shows the catalogs and reports of one registered server in a window that only closes and has no
' cancel button. The constructor stores the server, fills ServerItems from its Catalogs and
' Reports, then binds the panel through a Clon of itself.
Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles
    Partial Public Class PanelRegisteredServerExplorer
        Inherits PanelBase

#Region "Para el DataContext"
        Public Property Server As RegisteredServer
        ''' <summary>
        ''' Database and OtherServer file extensions exposed for the bindings.
        ''' </summary>
        Public ReadOnly Property Extensions As IEnumerable(Of FileExtensions) = {FileExtensions.Database, FileExtensions.OtherServer}
#End Region

#Region "Inicializar"
        Private Sub New(ByVal sv As RegisteredServer)
            MyBase.New(Common.Language.Literals.ServerExplorer)
            InitializeComponent()
            Server = sv
            ServerItems.Mostrar(sv.Catalogs, sv.Reports)
            DataContext = New Clon(Me)
            StartSize = New System.Windows.Size(500, 550)
            AcceptIconVisible = False
            CerrarSinPreguntar = True
            MostrarBtnCancelar = False
            BtnAceptarSoloCierra = True
        End Sub

        Public Shared Sub Show(ByVal sv As RegisteredServer)
            VentanaBase.MostrarVentana(New PanelRegisteredServerExplorer(sv))
        End Sub

#End Region

    End Class
End Namespace
