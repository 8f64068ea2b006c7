Imports ValmeZo
Imports ValmeZo.Language
Imports Sydadex.Sql

Namespace Paneles
    Public Class PanelReplacements
        Inherits PanelBase
#Region "Para PropertyGrids, grids, etc"
        Public Property Replacements As List(Of Replacement)
#End Region

        Public Sub New(ByVal replacements As List(Of Replacement))
            MyBase.New(Literals.Variable)
            Me.Replacements = replacements
            InitializeComponent()
            StartSize = New System.Windows.Size(360, 200)
            IsHeightSizable = False
            AcceptIconVisible = False
            Modificado = True
            DataContext = New Clon(Me)
        End Sub

        ''' <summary>
        ''' The panel works on SydadexClone of the list. On accept the panel's list is returned,
        ''' otherwise the list that was passed in.
        ''' </summary>
        Public Shared Function Show(ByVal replacements As List(Of Replacement)) As List(Of Replacement)
            Dim panel = New PanelReplacements(replacements.SydadexClone)
            If VentanaBase.MostrarVentana(panel) Then
                Return panel.Replacements
            End If

            Return replacements
        End Function
    End Class
End Namespace
