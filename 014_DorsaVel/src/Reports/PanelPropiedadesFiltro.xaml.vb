Namespace Reports
Partial Class PanelPropiedadesFiltro
End Class
End Namespace
