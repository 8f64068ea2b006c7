Namespace Reports
    Friend Module ExtensionsOfPanelPropiedadesColumna
        <System.Runtime.CompilerServices.Extension>
        Public Function GetModule(Of T As PanelColumnModuleBase)(panel As PanelColumnProperties) As T
            ' OfType also matches subclasses of T; the first match wins, or Nothing if none match.
            Return panel.Modules.OfType(Of T).FirstOrDefault
        End Function
    End Module
End Namespace
