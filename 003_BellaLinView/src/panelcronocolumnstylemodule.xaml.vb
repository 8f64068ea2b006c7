' Column-style module that adds IsFilteringWhenSelected, copied from the SydadexQueryColumn when
' built and written back on SaveChanges after the base module saves its own settings.
Imports ValmeZo
Imports BellaLin.Models
Imports DorsaVel.Reports

Public Class PanelSydadexColumnStyleModule
    Inherits PanelColumnStyleDefaultModule

    Public Property IsFilteringWhenSelected As Boolean

    Public Sub New(ByVal col As SydadexQueryColumn)
        MyBase.New(col)
        InitializeComponent()
        IsFilteringWhenSelected = col.IsFilteringWhenSelected
    End Sub

    Public Overrides Sub SaveChanges()
        MyBase.SaveChanges()
        Column.IsFilteringWhenSelected = IsFilteringWhenSelected
    End Sub

    Public ReadOnly Property Column As SydadexQueryColumn
        Get
            Return CType(MyBase.Column, SydadexQueryColumn)
        End Get
    End Property
End Class
