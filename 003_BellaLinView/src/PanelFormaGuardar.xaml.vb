' Asks the user where to save, with a fixed-size window that has no accept or cancel buttons. The
' only way to finish is the command, which records the chosen mode and accepts the panel.
Imports System.Windows
Imports BellaLin.Models
Imports ValmeZo
Imports DorsaVel
Imports DorsaVel.Paneles

Public Class PanelFormaGuardar
    Inherits PanelBase

    Public Property SaveMode As SaveMode

    Sub New()
        MyBase.New(Common.Language.Literals.WhereToSave)
        InitializeComponent()
        DataContext = New Clon(Me)
        StartSize = New Size(MinWidth, MinHeight)
        CerrarSinPreguntar = True
        IsHeightSizable = False
        IsWidthSizable = False
        MostrarBtnAceptar = False
        MostrarBtnCancelar = False
    End Sub

#Region "SetModeAndClose"

    Public Property SetModeAndCloseCommand As Comando = New Comando(AddressOf SetModeAndClose)

    ''' <summary>
    ''' The mode comes in as the command parameter and is stored before Aceptar, so the caller can
    ''' read SaveMode once the panel closes.
    ''' </summary>
    Private Sub SetModeAndClose(mode As SaveMode)
        SaveMode = mode
        Aceptar()
    End Sub

#End Region
End Class
