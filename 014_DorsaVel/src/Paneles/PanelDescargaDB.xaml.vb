' Shows a fixed-size dialog with no accept or cancel buttons that starts a SQL Server file
' download when it is built, tracks progress as a fraction and closes itself once the download
' completes.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles
Public Partial Class PanelDescargaDB : Inherits PanelBase

  Sub New(ds As DatasourceSqlServerFile)
    MyBase.New(Common.Language.Literals.DownloadingDatabase)
    InitializeComponent()
    IsWidthSizable = False
    IsHeightSizable = False
    StartSize = New Size(560, 110)
    MostrarBtnAceptar = False
    MostrarBtnCancelar = False
    BtnAceptarSoloCierra = True
    CerrarSinPreguntar = True
    AddHandler ds.DownloadProgressChanged, AddressOf PorcentajeCambiado
    AddHandler ds.DownloadDataCompleted, Sub() Close()
    ds.DownloadDataAsync()
    Me.DataContext = New Clon(Me)
  End Sub

  Public Property PorcentajeDescarga As Double

  Private Sub PorcentajeCambiado(sender As Object, e As Net.DownloadProgressChangedEventArgs)
    ' A fraction from 0 to 1, not a percentage: 512 of 2048 bytes gives 0.25, and a total that is
    ' not positive gives 0.
    If e.TotalBytesToReceive > 0 Then PorcentajeDescarga = e.BytesReceived / e.TotalBytesToReceive Else PorcentajeDescarga = 0
    CType(Me.DataContext, Clon).NotifySomePropertiesMightHaveChanged()
  End Sub

End Class
End Namespace
