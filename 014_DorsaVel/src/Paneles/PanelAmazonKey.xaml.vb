' Uses the same edit-a-copy pattern for an Amazon key. The window binds to SydadexClone of the key
' passed to Show, and GuardarCambios serializes the edited Key back into SourceKey.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles
Partial Public Class PanelAmazonKey
    Inherits DorsaVel.Paneles.PanelBase

    Public ReadOnly Property Key As IAmazonKey

    Private ReadOnly SourceKey As IAmazonKey

    Private Sub New(amazonKey As IAmazonKey)
        MyBase.New("Amazon key")
        SourceKey = amazonKey
        _Key = SourceKey.SydadexClone
        InitializeComponent()
        StartSize = New Size(MinWidth, MinHeight)
        MostrarBtnCancelar = False
        IsHeightSizable = False
        IsWidthSizable = False
        CerrarSinPreguntar = True
        DataContext = New Clon(Me)
        Modificado = True
    End Sub

    Public Overrides Function GuardarCambios() As Boolean
        ' Deserializing into SourceKey updates the caller's object. Always returns True, so the
        ' save never reports failure.
        SydadexDeserializeInto(Key.SydadexSerialize, SourceKey)
        Return True
    End Function

    Public Overloads Shared Function Show(amazonKey As IAmazonKey) As Boolean
        Return VentanaBase.MostrarVentana(New PanelAmazonKey(amazonKey))
    End Function

End Class
End Namespace
