' Keeps a toolstrip with one button per ad hoc report of the owning panel's Panel. The buttons are
' built on construction and rebuilt by Actualizar, and a button is appended whenever the Panel
' raises InformeAdHocCreado. When there are no reports, control passes to the owner's
' CrearToolStripAdhoc.
Imports Sydadex.BI.Core

Imports Sydadex.BI.Aplicaciones

Namespace EditorAplicaciones


Friend Class ucToolStripAdHocs
    Inherits ToolStrip

    WithEvents PanelBase As Panel
    Friend Property ucPanelBase As ucPanelBase


    Friend Sub New(ByVal uc As ucPanelBase)
        MyBase.New()
        Me.ucPanelBase = uc
        ' ucPanelBase must be set first, since PanelBase is read from it. Assigning this
        ' WithEvents field also connects the InformeAdHocCreado handler.
        Me.PanelBase = Me.ucPanelBase.PanelBase

        Me.GripStyle = ToolStripGripStyle.Hidden

        Me.Actualizar()

    End Sub

    Public Sub Actualizar()

        ' Un botón por cada informe
        Items.Clear()

        ' Items were just cleared, so calling this again rebuilds the buttons without duplicating
        ' them.
        If PanelBase.InformesAdHoc.Count <> 0 Then

            For Each inf As BI.Aplicaciones.Informe In PanelBase.InformesAdHoc

                Items.Add(New ucToolStripAdHocButton(Me, inf))

            Next

        Else

            Me.ucPanelBase.CrearToolStripAdhoc()

        End If

    End Sub

    Private Sub PanelBase_InformeAdHocCreado(ByVal sender As Object, ByVal e As BI.Core.SydadexInformeEventArgs) Handles PanelBase.InformeAdHocCreado


        Me.Items.Add(New ucToolStripAdHocButton(Me, e.Informe))

    End Sub

End Class

End Namespace
