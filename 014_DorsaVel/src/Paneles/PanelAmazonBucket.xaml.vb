' Edits an Amazon S3 bucket on a copy. The private constructor binds the window to the result of
' SydadexClone. GuardarCambios then serializes that copy into the original held in SourceBucket.
' Show is the only entry point.
Imports System.Windows
Imports ValmeZo
Imports Sydadex.Sql

Namespace Paneles
Public Class PanelAmazonBucket
    Inherits DorsaVel.Paneles.PanelBase

    Public ReadOnly Property Bucket As IAmazonS3Bucket

    Private ReadOnly SourceBucket As IAmazonS3Bucket

    Private Sub New(bucket As IAmazonS3Bucket)
        MyBase.New("Amazon bucket")
        SourceBucket = bucket
        ' The window edits this copy, not the source, until GuardarCambios runs.
        _Bucket = SourceBucket.SydadexClone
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
        SydadexDeserializeInto(Bucket.SydadexSerialize, SourceBucket)
        Return True
    End Function

    Public Overloads Shared Function Show(bucket As IAmazonS3Bucket) As Boolean
        Return VentanaBase.MostrarVentana(New PanelAmazonBucket(bucket))
    End Function

End Class
End Namespace
